Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos materiais de ramal (material) no banco de medição pBancoMedicao, que o cadastro de ramais escolhe.</summary>
    Public Class frmCadastroMaterial
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Materiais de Ramal", pBancoMedicao, "material", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
