Namespace Global.Medicao.UI

    ''' <summary>Cadastro das situações (situacao) de medidores e transformadores: a sigla gravada neles (V vago, I instalado, ...) e a descrição.</summary>
    Public Class frmCadastroSituacao
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Situações", pBancoMedicao, "situacao", "id", "`sigla`")
            AdicionarCampo("sigla", "Sigla", True)
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
