Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos postos de atendimento (posto_atendimento) que a entrada no programa oferece.</summary>
    Public Class FrmCadastroPostoAtendimento
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Postos de Atendimento", "", "posto_atendimento", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
