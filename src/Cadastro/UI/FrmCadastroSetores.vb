Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos setores (setor) dos colaboradores.</summary>
    Public Class FrmCadastroSetores
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Setores", "", "setor", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
