Namespace Global.Medicao.UI

    ''' <summary>Cadastro das correntes (corrente) dos medidores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroCorrente
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Correntes", pBancoMedicao, "corrente", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
