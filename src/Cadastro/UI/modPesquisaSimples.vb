Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Colunas e atalhos das pesquisas simples das telas de cadastro; cada atalho monta e abre um
    ''' Apoio.UI.frmPesquisaSimples, que devolve a linha escolhida ao método pMetodoOrigem de pFormOrigem.
    ''' </summary>
    Public Module modPesquisaSimples

        ''' <summary>
        ''' Expose the unit-search column settings kept in MelreLia.modPesquisa under this module's
        ''' names, typed as Object.
        ''' </summary>
        Public p6_uc_colunas As Object = MelreLia.modPesquisa.p6_uc_colunas
        Public p7_uc_colunasLista As Object = MelreLia.modPesquisa.p7_uc_colunasLista
        Public p8_uc_colunasFiltro As Object = MelreLia.modPesquisa.p8_uc_colunasFiltro

        ''' <summary>
        ''' Each row pairs a grid header with a one-letter code, and the seven rows line up by
        ''' position with the seven column expressions in p7_logra_rua_colunasLista.
        ''' </summary>
        Public p6_logra_rua_colunas(,) As String = {{"Código", "D"}, {"Logradouro", "E"}, {"CEP", "C"}, {"Bairro", "E"}, {"Distrito", "E"}, {"Município", "E"}, {"UF", "C"}}
        Public p7_logra_rua_colunasLista() As String = {"`id`", "`descricao`", "`cep`", "`descricao_bairro`", "`descricao_distrito`", "`descricao_municipio`", "`descricao_uf`"}
        ''' <summary>
        ''' The filter array is the same array object as the list array, so a change to an element
        ''' of one shows in the other.
        ''' </summary>
        Public p8_logra_rua_colunasFiltro() As String = p7_logra_rua_colunasLista

        ''' <summary>
        ''' The three headers match the three transfer-list expressions below by position.
        ''' </summary>
        Public p6_uc_transf_colunas(,) As String = {{"Protocolo", "D"}, {"Código UC", "D"}, {"Nome", "E"}}
        Public p7_uc_transf_colunasLista() As String = {"`protocolo`", "`id_uc`", "`nome`"}
        ''' <summary>
        ''' This also shares the list array, so filtering runs over protocolo, id_uc and nome.
        ''' </summary>
        Public p8_uc_transf_colunasFiltro() As String = p7_uc_transf_colunasLista

        Public Sub PesquisarUnidadeConsumidora(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, Optional ByVal pCriterioOpcional As String = "")
            ' Hands all three arguments unchanged to MelreLia.modPesquisa.PesquisarUC, including
            ' an empty criterion.
            MelreLia.modPesquisa.PesquisarUC(pFormOrigem, pMetodoOrigem, pCriterioOpcional)
        End Sub

        ''' <summary>
        ''' Pesquisa consumidores ou reclamantes (pTabela); a chamada de retorno recebe o código e pParametroRetorno.
        ''' </summary>
        Public Sub PesquisarConsumidor(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, ByVal pTabela As String, ByVal pCriterioOpcional As String, ByVal pParametroRetorno As Boolean)
            Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
            ' The title is chosen by substring: any table name containing "reclamante" gives
            ' "Pesquisar Reclamantes", and anything else gives "Pesquisar Consumidores"; Contains
            ' is case-sensitive, so a name with "Reclamante" gets the consumer title.
            vPesquisa.p0TituloJanelaPesquisa = "Pesquisar " & If(pTabela.Contains("reclamante"), "Reclamantes", "Consumidores")
            vPesquisa.p1FormOrigem = pFormOrigem
            vPesquisa.p2MetodoOrigem = pMetodoOrigem
            vPesquisa.p3Tabela = pTabela
            ' The caller's criterion goes in exactly as given, with no fixed condition in front of
            ' it.
            vPesquisa.p4CriterioOpcional = pCriterioOpcional
            vPesquisa.p5OrdemListagem = "`nome`"
            vPesquisa.p6Colunas = {{"Código", "D"}, {"Nome", "E"}}
            vPesquisa.p7ColunasLista = {"`id`", "`nome`"}
            vPesquisa.p8ColunasFiltro = {"`id`", "`nome`"}
            vPesquisa.p12ParametroRetorno = pParametroRetorno
            ' Show with an owner is modeless, so this returns at once and the caller gets no
            ' selection from the call itself.
            vPesquisa.Show(pFormOrigem)
        End Sub

        ''' <summary>
        ''' Pesquisa os atendimentos de antecipação de parcelamento; a chamada de retorno recebe o protocolo.
        ''' </summary>
        Public Sub PesquisarOsAtencipacao(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, ByVal pItemData As Object, Optional ByVal pCriterioOpcional As String = "")
            Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
            vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Antecipações de Parcelamento"
            vPesquisa.p1FormOrigem = pFormOrigem
            vPesquisa.p2MetodoOrigem = pMetodoOrigem
            ' The table name is fixed and already quoted with backticks, unlike
            ' PesquisarConsumidor, which passes pTabela as received.
            vPesquisa.p3Tabela = "`atendimento_comercial`"
            ' The observacao condition always applies, and a caller criterion is joined after it
            ' with AND: "`id_uc` = 5" yields "`observacao` = 'Antecipação Parcelamento' AND
            ' `id_uc` = 5", while an empty one adds nothing.
            vPesquisa.p4CriterioOpcional = "`observacao` = 'Antecipação Parcelamento'" & If(pCriterioOpcional <> "", " AND " & pCriterioOpcional, "")
            ' Newest attendances come first.
            vPesquisa.p5OrdemListagem = "`data_hora` DESC"
            vPesquisa.p6Colunas = {{"Protocolo", "D"}, {"Data/Hora", "C"}}
            vPesquisa.p7ColunasLista = {"`protocolo`", "`data_hora`"}
            vPesquisa.p8ColunasFiltro = {"`protocolo`", "`data_hora`"}
            vPesquisa.Show(pFormOrigem)
        End Sub

    End Module

End Namespace
