Namespace Global.Medicao.UI

    ''' <summary>Cadastro das isolações (isolacao) dos ramais no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroIsolacao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Isolações", pBancoMedicao, "isolacao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
