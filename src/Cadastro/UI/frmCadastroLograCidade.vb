Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos municípios (logra_municipio) dos endereços.</summary>
    Public Class frmCadastroLograCidade
        Inherits frmCadastroPadrao

        ''' <summary>
        ''' Name and UF are both required, and the list is sorted by name. The district,
        ''' neighbourhood and street screens pick rows of this table and copy the name into their
        ''' descricao_municipio column.
        ''' </summary>
        Public Sub New()
            Configurar("Cadastro de Municípios", "", "logra_municipio", "id", "`descricao`")
            AdicionarCampo("descricao", "Município", True)
            AdicionarCampo("descricao_uf", "UF", True)
        End Sub

    End Class

End Namespace
