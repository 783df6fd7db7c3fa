Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos fornecedores (fornecedor), a quem os equipamentos de dano elétrico são encaminhados.</summary>
    Public Class frmCadastroFornecedor
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Fornecedores", "", "fornecedor", "id", "`descricao`")
            AdicionarCampo("descricao", "Nome", True)
            AdicionarCampo("cpf_cnpj", "CPF/CNPJ")
            AdicionarCampo("telefone", "Telefone")
            AdicionarCampo("email", "E-mail")
            AdicionarCampo("endereco", "Endereço")
        End Sub

    End Class

End Namespace
