Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos motivos (carga_motivo) que o atendimento de alteração de carga oferece.</summary>
    Public Class frmCadastroMotivoAlteracaoCarga
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Motivos de Alteração de Carga", "", "carga_motivo")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
