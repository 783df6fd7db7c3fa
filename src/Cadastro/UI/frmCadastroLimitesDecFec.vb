Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos limites anuais de DEC e FEC de cada conjunto elétrico (limites_dec_fec).</summary>
    Public Class frmCadastroLimitesDecFec
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Limites DEC-FEC", "", "limites_dec_fec", "id", "`ano`, `id_conjunto`")
            AdicionarCombo("id_conjunto", "Conjunto", classPrincipal.strBD_FatWin, "conjunto", "descricao_conjunto", True)
            AdicionarCampo("ano", "Ano", True, "N")
            AdicionarCampo("dec", "DEC", True, "N")
            AdicionarCampo("fec", "FEC", True, "N")
        End Sub

    End Class

End Namespace
