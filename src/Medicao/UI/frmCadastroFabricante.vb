Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos fabricantes (fabricante) dos medidores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroFabricante
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Fabricantes", pBancoMedicao, "fabricante", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
