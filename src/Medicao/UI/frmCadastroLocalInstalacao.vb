Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos locais de instalação (local_instalacao) dos medidores no banco de medição pBancoMedicao.</summary>
    Public Class frmCadastroLocalInstalacao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Locais de Instalação", pBancoMedicao, "local_instalacao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
