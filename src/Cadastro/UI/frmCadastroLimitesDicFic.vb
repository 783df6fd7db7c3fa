Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos limites anuais de DIC, FIC e DMIC de cada conjunto elétrico (limites_dic_fic).</summary>
    Public Class frmCadastroLimitesDicFic
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Limites DIC-FIC", "", "limites_dic_fic", "id", "`ano`, `id_conjunto`")
            AdicionarCombo("id_conjunto", "Conjunto", classPrincipal.strBD_FatWin, "conjunto", "descricao_conjunto", True)
            AdicionarCampo("ano", "Ano", True, "N")
            AdicionarCampo("dic", "DIC", True, "N")
            AdicionarCampo("fic", "FIC", True, "N")
            AdicionarCampo("dmic", "DMIC", False, "N")
        End Sub

    End Class

End Namespace
