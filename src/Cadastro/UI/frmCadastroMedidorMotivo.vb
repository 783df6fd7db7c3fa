Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos motivos (medidor_motivo) que o atendimento de medidor oferece, por tipo de serviço.</summary>
    Public Class frmCadastroMedidorMotivo
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Motivos para Aferição, Troca e Verificação de Medidor", "", "medidor_motivo")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarLista("tipo", "Tipo", True, "Verificação de Leitura", "Aferição", "Troca")
        End Sub

    End Class

End Namespace
