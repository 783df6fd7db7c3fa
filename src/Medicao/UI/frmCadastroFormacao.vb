Namespace Global.Medicao.UI

    ''' <summary>Cadastro das formações (formacao) dos ramais no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroFormacao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Formações", pBancoMedicao, "formacao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
