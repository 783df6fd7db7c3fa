Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Pesquisas sobre a união de duas tabelas de pessoas; cada uma abre um Apoio.UI.frmPesquisaSimples,
    ''' que devolve a linha escolhida ao método pMetodoOrigem de pFormOrigem.
    ''' </summary>
    Public Module modPesquisaUnion

        ''' <summary>
        ''' Pesquisa consumidores (pTabelaConsumidor) e reclamantes (pTabelaReclamante) numa só lista; a
        ''' chamada de retorno recebe código, nome, CPF/CNPJ, RG, matrícula, endereço, número, CEP, bairro,
        ''' distrito, município, UF e o tipo ("C" consumidor, "R" reclamante), mais pParametroRetorno.
        ''' </summary>
        Public Sub PesquisarConsumidorReclamante(ByVal pFormOrigem As Form, ByVal pMetodoOrigem As String, ByVal pTabelaConsumidor As String, ByVal pTabelaReclamante As String, ByVal pCriterioConsumidor As String, ByVal pCriterioReclamante As String, ByVal pParametroRetorno As Object)
            Dim strColunas As String = "`id`, `nome`, `cpf_cnpj`, `rg`, `matricula`, `endereco`, `numero`, `cep`, `bairro`, `distrito`, `municipio`, `uf`, "
            ' The complainant has no member number or district, and keeps the municipality in `cidade`.
            Dim strColunasReclamante As String = "`id`, `nome`, `cpf_cnpj`, `rg`, '' AS `matricula`, `endereco`, `numero`, `cep`, `bairro`, '' AS `distrito`, `cidade` AS `municipio`, `uf`, "
            Dim vPesquisa As New Apoio.UI.frmPesquisaSimples
            vPesquisa.p0TituloJanelaPesquisa = "Pesquisar Consumidores e Reclamantes"
            vPesquisa.p1FormOrigem = pFormOrigem
            vPesquisa.p2MetodoOrigem = pMetodoOrigem
            vPesquisa.p3Tabela = "(SELECT " & strColunas & "'C' AS `tipo` FROM `" & pTabelaConsumidor & "`" & If(pCriterioConsumidor <> "", " WHERE " & pCriterioConsumidor, "") &
                                 " UNION ALL SELECT " & strColunasReclamante & "'R' AS `tipo` FROM `" & pTabelaReclamante & "`" & If(pCriterioReclamante <> "", " WHERE " & pCriterioReclamante, "") & ") AS `pessoa`"
            vPesquisa.p5OrdemListagem = "`nome`"
            vPesquisa.p6Colunas = {{"Código", "D"}, {"Nome", "E"}, {"Cpf/Cnpj", "D"}, {"RG", "D"}, {"Matrícula", "D"}, {"Endereço", "E"}, {"Número", "E"}, {"CEP", "C"}, {"Bairro", "E"}, {"Distrito", "E"}, {"Município", "E"}, {"UF", "C"}, {"Tipo", "C"}}
            vPesquisa.p7ColunasLista = {"`id`", "`nome`", "`cpf_cnpj`", "`rg`", "`matricula`", "`endereco`", "`numero`", "`cep`", "`bairro`", "`distrito`", "`municipio`", "`uf`", "`tipo`"}
            vPesquisa.p8ColunasFiltro = {"`id`", "`nome`", "`cpf_cnpj`", "`rg`"}
            vPesquisa.p11QtdeColunasRetorno = 13
            vPesquisa.p12ParametroRetorno = pParametroRetorno
            vPesquisa.Show(pFormOrigem)
        End Sub

    End Module

End Namespace
