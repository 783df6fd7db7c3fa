Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos motivos de reprovação (motivo_reprovacao); a conclusão lista os ativos.</summary>
    Public Class frmCadastroMotivoReprovacaoOS
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Motivos de Reprovação de OS", "", "motivo_reprovacao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("ativo", "Ativo", False, "B")
        End Sub

    End Class

End Namespace
