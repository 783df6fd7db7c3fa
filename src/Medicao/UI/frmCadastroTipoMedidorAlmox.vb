Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos tipos de medidor (tipo_medidor_almox do banco de medição) com o código do material no almoxarifado.</summary>
    Public Class frmCadastroTipoMedidorAlmox
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoAlmox As String, ByVal pBancoMedicao As String)
            Configurar("Cadastro de Tipos de Medidor (Almoxarifado)", pBancoMedicao, "tipo_medidor_almox", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("id_almox", "Código no Almoxarifado", False, "N")
        End Sub

    End Class

End Namespace
