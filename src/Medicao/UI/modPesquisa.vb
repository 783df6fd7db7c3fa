Namespace Global.Medicao.UI

    ''' <summary>
    ''' Pesquisas das telas de medição; cada uma abre um Apoio.UI.frmPesquisaSimples, que devolve o
    ''' código da linha escolhida ao método pMetodoOrigem de pFormOrigem.
    ''' </summary>
    Public Module modPesquisa

        ''' <summary>
        ''' Pesquisa os medidores do banco de medição pBancoMedicao; pCriterioOpcional se refere à tabela
        ''' pelo apelido `md`.
        ''' </summary>
        Public Sub PesquisarMedidor(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, ByVal pBancoMedicao As String, Optional ByVal pCriterioOpcional As String = "")
            Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
            vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Medidores"
            vPesquisa.p1FormOrigem = pFormOrigem
            vPesquisa.p2MetodoOrigem = pMetodoOrigem
            vPesquisa.p3Tabela = "`" & pBancoMedicao & "`.`medidor` `md`"
            vPesquisa.p4CriterioOpcional = pCriterioOpcional
            vPesquisa.p5OrdemListagem = "`md`.`numero`"
            vPesquisa.p6Colunas = {{"Código", "D"}, {"N.º Medidor", "E"}, {"Fabricante", "E"}, {"Modelo", "E"}, {"Tipo", "E"}, {"Situação", "C"}}
            vPesquisa.p7ColunasLista = {"`md`.`id`", "`md`.`numero`", "`md`.`descricao_fabricante`", "`md`.`modelo`", "`md`.`descricao_tipo_medidor`", "`md`.`situacao`"}
            vPesquisa.p8ColunasFiltro = {"`md`.`id`", "`md`.`numero`", "`md`.`descricao_fabricante`", "`md`.`modelo`"}
            vPesquisa.Show(pFormOrigem)
        End Sub

    End Module

End Namespace
