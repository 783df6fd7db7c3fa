Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos códigos de convênios, taxas e outros lançamentos (codigos do faturamento), cujo valor as faturas cobram.</summary>
    Public Class frmCadastroConveniosTaxasDiversos
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Convênios, Taxas e Outros", classPrincipal.strBD_FatWin, "codigos", "num", "`num`")
            AdicionarCampo("num", "Código", True)
            AdicionarCampo("descri", "Descrição", True)
            AdicionarCampo("valor", "Valor")
        End Sub

    End Class

End Namespace
