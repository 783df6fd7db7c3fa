Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos distritos (logra_distrito) dos endereços, cada um no seu município.</summary>
    Public Class frmCadastroLograDistrito
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Distritos", "", "logra_distrito", "id", "`descricao`")
            AdicionarCampo("descricao", "Distrito", True)
            AdicionarCombo("id_municipio", "Município", "", "logra_municipio", "descricao_municipio", True)
            AdicionarCampo("descricao_uf", "UF", True)
        End Sub

    End Class

End Namespace
