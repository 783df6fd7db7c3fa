Namespace Global.Medicao.UI

    ''' <summary>Cadastro dos disjuntores (disjuntor) no banco de medição pBancoMedicao; a conclusão lista os ativos.</summary>
    Public Class frmCadastroDisjuntor
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New(ByVal pBancoMedicao As String)
            Configurar("Cadastro de Disjuntores", pBancoMedicao, "disjuntor", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
            AdicionarCampo("ativo", "Ativo", False, "B")
        End Sub

    End Class

End Namespace
