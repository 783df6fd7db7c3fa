Namespace Global.Cadastro.UI

    ''' <summary>Cadastro das causas de perturbação (dano_eletrico_causa_perturbacao) das análises de dano elétrico.</summary>
    Public Class frmCadastroDanoEletricoCausaPerturbacao
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Causas de Perturbação (Dano Elétrico)", "", "dano_eletrico_causa_perturbacao", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
        End Sub

    End Class

End Namespace
