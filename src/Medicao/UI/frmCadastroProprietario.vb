Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos proprietários (proprietario) dos equipamentos de medição no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroProprietario
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Proprietários", pBancoMedicao, "proprietario", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
