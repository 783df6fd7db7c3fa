Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Cadastro dos consumidores (titulares, tabela consumidor). Aberto com pId, mostra esse
    ''' consumidor; sem ele, um consumidor novo já com pNome e pCpfCnpj.
    ''' </summary>
    Public Class frmCadastroConsumidor
        Inherits frmCadastroPadrao

        ''' <summary>
        ''' Name and CPF/CNPJ from the caller. The constructor stores them, and the Load handler
        ''' writes them into the fields only when the form opens without a consumer key.
        ''' </summary>
        Private strNome As String
        Private strCpfCnpj As String

        Public Sub New(ByVal pId As Integer, ByVal pIdUc As Integer, ByVal pNome As String, ByVal pCpfCnpj As String)
            Configurar("Cadastro de Consumidores", "", "consumidor", "id", "`nome`")
            ' Listar looks for the row whose key equals objChave and shows it. With pId 0,
            ' objChave stays Nothing, so the form starts on a blank consumer.
            If pId <> 0 Then objChave = pId
            strNome = pNome
            strCpfCnpj = pCpfCnpj
            AdicionarCampo("nome", "Nome", True)
            AdicionarCampo("cpf_cnpj", "CPF/CNPJ", True)
            AdicionarCampo("rg", "RG")
            AdicionarCampo("ie", "Inscrição Estadual")
            AdicionarCampo("data_nascimento", "Data de Nascimento", False, "D")
            AdicionarCampo("nome_mae", "Nome da Mãe")
            AdicionarCampo("nome_pai", "Nome do Pai")
            AdicionarCampo("telefone", "Telefone")
            AdicionarCampo("celular", "Celular")
            AdicionarCampo("email", "E-mail")
            AdicionarCampo("endereco", "Endereço")
            AdicionarCampo("numero", "Número")
            AdicionarCampo("complemento", "Complemento")
            AdicionarCampo("bairro", "Bairro")
            AdicionarCampo("municipio", "Município")
            AdicionarCampo("uf", "UF")
            AdicionarCampo("cep", "CEP")
        End Sub

        ''' <summary>
        ''' An existing consumer keeps the values read from the table. A new one starts with the
        ''' name and CPF/CNPJ the caller passed.
        ''' </summary>
        Private Sub frmCadastroConsumidor_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If objChave IsNot Nothing Then Exit Sub
            Campo("nome").Controle.Text = strNome
            Campo("cpf_cnpj").Controle.Text = strCpfCnpj
        End Sub

        ''' <summary>
        ''' On an insert, objChave already holds the new row's id, so data_cadastro is stamped once
        ''' when the consumer is created. Later edits never change it.
        ''' </summary>
        Protected Overrides Sub AposSalvar(ByVal pNovo As Boolean)
            If pNovo Then classMySQL.ExecutarParametros("UPDATE `consumidor` SET `data_cadastro` = NOW() WHERE `id` = ?", objChave)
        End Sub

    End Class

End Namespace
