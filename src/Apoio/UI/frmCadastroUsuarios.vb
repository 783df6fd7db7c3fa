Namespace Global.Apoio.UI

    ''' <summary>
    ''' Cadastro das contas de usuário (usuarios) com que se entra no programa; a senha é gravada
    ''' como o frmLogin a confere (SHA-256) e, deixada em branco numa alteração, fica como estava.
    ''' </summary>
    Public Class frmCadastroUsuarios
        Inherits Cadastro.UI.frmCadastroPadrao

        Public Sub New()
            Configurar("Contas de Usuário", "", "usuarios", "id", "`login`")
            AdicionarCampo("nome", "Nome", True)
            AdicionarCampo("login", "Login", True)
            AdicionarCampo("senha", "Senha", True, "S")
            AdicionarCombo("perfil_menus", "Perfil de Menus", "", "permissao_menu", "", False, "descricao", "id_permissao")
            AdicionarLista("tipo_acesso", "Tipo de Acesso", True, "Administrador", "Usuário")
        End Sub

    End Class

End Namespace
