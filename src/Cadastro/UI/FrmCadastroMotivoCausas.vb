Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos motivos de causas (motivo_causas) que a conclusão das ordens de serviço registra.</summary>
    Public Class FrmCadastroMotivoCausas
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Motivos de Causas", "", "motivo_causas", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
