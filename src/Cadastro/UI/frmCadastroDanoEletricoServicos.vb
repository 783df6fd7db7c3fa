Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos serviços (dano_eletrico_servicos) dos ressarcimentos de dano elétrico.</summary>
    Public Class frmCadastroDanoEletricoServicos
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Serviços (Dano Elétrico)", "", "dano_eletrico_servicos", "id", "`descricao`")
            AdicionarCampo("descricao", "Descrição", True)
            ' Type "N": on save the text must pass IsNumeric and is written as a Double. An empty
            ' box writes NULL.
            AdicionarCampo("valor", "Valor", False, "N")
        End Sub

    End Class

End Namespace
