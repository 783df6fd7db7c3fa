Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Relaciona as famílias aos fornecedores que as atendem (familia_fornecedor do banco do
    ''' almoxarifado pBancoAlmox).
    ''' </summary>
    Public Class frmCadastroFamiliaFornecedor
        Inherits frmCadastroPadrao

        Public Sub New(ByVal pBancoAlmox As String)
            Configurar("Família x Fornecedor", pBancoAlmox, "familia_fornecedor", "id", "`descricao_familia`, `descricao_fornecedor`")
            AdicionarCombo("id_familia", "Família", classPrincipal.strBD_MelreLia, "familia", "descricao_familia", True)
            AdicionarCombo("id_fornecedor", "Fornecedor", classPrincipal.strBD_MelreLia, "fornecedor", "descricao_fornecedor", True)
        End Sub

    End Class

End Namespace
