Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos logradouros (logra_rua), que a pesquisa de endereços (modPesquisaSimples) lista.</summary>
    Public Class frmCadastroLograRua
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Logradouros", "", "logra_rua", "id", "`descricao`")
            AdicionarCampo("descricao", "Logradouro", True)
            AdicionarCampo("cep", "CEP")
            ' Each combo saves the chosen row's id in its id column and copies the name into the
            ' given descricao_ column. Neighbourhood, district and municipality each list their
            ' whole table, so one choice does not narrow the others.
            AdicionarCombo("id_bairro", "Bairro", "", "logra_bairro", "descricao_bairro", True)
            AdicionarCombo("id_distrito", "Distrito", "", "logra_distrito", "descricao_distrito")
            AdicionarCombo("id_municipio", "Município", "", "logra_municipio", "descricao_municipio", True)
            AdicionarCampo("descricao_uf", "UF", True)
        End Sub

    End Class

End Namespace
