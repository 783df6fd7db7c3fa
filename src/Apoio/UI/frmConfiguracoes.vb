Namespace Global.Apoio.UI

    ''' <summary>As configurações do programa (configuracoes), que classPrincipal.GetConfig lê pelo nome.</summary>
    Public Class frmConfiguracoes
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New()
            Configurar("Configurações", classPrincipal.strBD_MelreLia, "configuracoes", "nome")
            AdicionarCampo("nome", "Nome", True)
            AdicionarCampo("valor", "Valor", False, "M")
            AdicionarCampo("descricao", "Descrição")
        End Sub

    End Class

End Namespace
