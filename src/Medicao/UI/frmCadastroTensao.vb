Namespace Global.Medicao.UI

    ''' <summary>Cadastro das tensões (tensao) dos medidores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroTensao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Tensões", pBancoMedicao, "tensao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
