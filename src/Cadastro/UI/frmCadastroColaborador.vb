Namespace Global.Cadastro.UI

    ''' <summary>Cadastro dos colaboradores (colaborador do banco de veículos) que executam as ordens de serviço.</summary>
    Public Class frmCadastroColaborador
        Inherits frmCadastroPadrao

        Public Sub New()
            Configurar("Cadastro de Colaboradores", classPrincipal.strBD_Veiculos, "colaborador", "id", "`nome`")
            AdicionarCampo("nome", "Nome", True)
            AdicionarCampo("profissao", "Profissão")
            AdicionarCombo("id_setor", "Setor", "", "setor_clas_comercial", "descricao_setor")
            AdicionarCampo("telefone", "Telefone")
            AdicionarCampo("email", "E-mail")
            AdicionarCampo("ativo", "Ativo", False, "B")
        End Sub

    End Class

End Namespace
