Namespace Global.Cadastro.UI

    ''' <summary>Cadastro das famílias (familia) de materiais e serviços.</summary>
    Public Class frmCadastroFamilia
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Famílias", "", "familia")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
