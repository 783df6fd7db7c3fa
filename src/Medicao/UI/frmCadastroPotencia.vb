Namespace Global.Medicao.UI

    ''' <summary>Cadastro das potências (potencia) dos transformadores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroPotencia
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Potências", pBancoMedicao, "potencia", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
