Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos bairros (logra_bairro) dos endereços, cada um no seu distrito e município.</summary>
    Public Class frmCadastroLograBairro
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Bairros", "", "logra_bairro", "id", "`descricao`")
            AdicionarCampo("descricao", "Bairro", True)
            AdicionarCombo("id_distrito", "Distrito", "", "logra_distrito", "descricao_distrito")
            AdicionarCombo("id_municipio", "Município", "", "logra_municipio", "descricao_municipio", True)
            AdicionarCampo("descricao_uf", "UF", True)
        End Sub

    End Class

End Namespace
