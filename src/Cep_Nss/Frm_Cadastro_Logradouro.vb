Namespace Global.Cep_Nss

    ''' <summary>
    ''' Cadastro de logradouro pelo CEP: o cadastro de logradouros (logra_rua), aberto no logradouro
    ''' pId ou, sem ele, num novo com o CEP e a descrição dados.
    ''' </summary>
    Public Class Frm_Cadastro_Logradouro
        Inherits Cadastro.UI.frmCadastroLograRua

        Private strCep As String
        Private strDescricao As String

        Public Sub New(ByVal pCep As String, ByVal pId As Integer, ByVal pDescricao As String)
            MyBase.New()
            strCep = pCep
            strDescricao = pDescricao
            If pId > 0 Then objChave = pId
        End Sub

        Private Sub Frm_Cadastro_Logradouro_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
            If objChave Is Nothing Then
                Campo("cep").Controle.Text = strCep
                Campo("descricao").Controle.Text = strDescricao
            End If
        End Sub

    End Class

End Namespace
