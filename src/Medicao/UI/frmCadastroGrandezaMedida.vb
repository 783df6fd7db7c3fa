Namespace Global.Medicao.UI

    ''' <summary>Cadastro das grandezas medidas (grandeza_medida) pelos medidores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroGrandezaMedida
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Grandezas de Medida", pBancoMedicao, "grandeza_medida", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
