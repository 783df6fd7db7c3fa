Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos tipos de atendimento (tipo_atendimento).</summary>
    Public Class frmCadastroTipoAtendimento
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Tipos de Atendimento", "", "tipo_atendimento")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
