' Emails a message to colleagues picked from a checked list. The constructor stores the subject,
' body, attachment name and optional attachment stream. On load, the form fills the list from the
' colaborador table and puts the body into the editable text box. Sending gathers the checked
' addresses and builds the SMTP client and message from configuration values. It prefixes the
' subject with the current user's id and name and sends while a wait form is shown.
Imports System.IO
Imports System.Net
Imports System.Net.Mail
Imports Apoio.UI
Imports ADODB
Imports System.Security
Imports Modulos

Public Class frmEnvioEmail

    ''' <summary>
    ''' These are set once by the constructor and read later by the Load and send handlers. The
    ''' attachment is a Stream that may be Nothing, in which case nothing is attached.
    ''' </summary>
    Dim CaminhoArquivoAnexo As Stream, Assunto, Corpo, NomeAnexo As String

    Public Sub New(pAssunto As String, pCorpo As String, pNomeAnexo As String, Optional pArquivoAnexo As Stream = Nothing)

        InitializeComponent()
        Assunto = pAssunto
        CaminhoArquivoAnexo = pArquivoAnexo
        Corpo = pCorpo
        NomeAnexo = pNomeAnexo

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmEnvioEmail_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load

        LocalizarColaborador()

        Me.txtMensagem.Text = Corpo & vbCrLf

    End Sub

    Private Sub LocalizarColaborador()

        Dim consulta As String
        consulta = "select id,nome,email from " & classPrincipal.strBD_Veiculos & ".colaborador where email<>''"

        Dim rst As New Recordset
        Dim ListaCol As ListViewItem = New ListViewItem

        ' The list is cleared first, so if the query fails the list stays empty rather than stale.
        Me.lvColaborador.Items.Clear()

        If classMySQL.Consultar(consulta, rst, True, True) Then
            Do While Not rst.EOF
                ' The id is padded to five digits, so 42 shows as "00042". EnviarEmail reads the
                ' email from SubItems(2), so this column order must be kept.
                ListaCol = lvColaborador.Items.Add(Format(rst.Fields("id").Value, "00000"))
                ListaCol.SubItems.Add(rst.Fields("nome").Value.ToString())
                ListaCol.SubItems.Add(rst.Fields("email").Value.ToString())
                rst.MoveNext()
            Loop
        End If

    End Sub

    Private Sub btEnviar_Click(sender As System.Object, e As System.EventArgs) Handles btEnviar.Click

        ' This guard means EnviarEmail always gets at least one checked row to size its address
        ' array from.
        If (lvColaborador.CheckedItems.Count > 0) Then
            EnviarEmail()
        Else
            MsgBox("Nenhum endereço foi selecionado para o envio.", vbOKOnly + vbExclamation, "Atenção")
        End If

    End Sub

    Private Sub EnviarEmail()

        ' The array holds one slot per checked row, and intAux walks it in step with the loop.
        Dim sEnd(lvColaborador.CheckedItems.Count - 1) As String, intAux = 0

        For Each Item As ListViewItem In lvColaborador.CheckedItems
            sEnd(intAux) = Item.SubItems(2).Text
            intAux = intAux + 1
        Next

        Dim Senha As SecureString

        Senha = New NetworkCredential("", CStr(classPrincipal.GetConfig("email.Senha", "", "", ""))).SecurePassword

        ' Cria a mensagem
        Dim message As MailMessage = New MailMessage()

        ' Configurações do servidor SMTP
        Dim smtp As SmtpClient = New SmtpClient(CStr(classPrincipal.GetConfig("email.ServidorSMTP", Nothing, "", "")), CInt(classPrincipal.GetConfig("email.ServidorPorta", Nothing, "", "")))

        ' The email.Endereco setting serves as both the SMTP login and the From address.
        Dim cred As NetworkCredential = New NetworkCredential(CStr(classPrincipal.GetConfig("email.Endereco", Nothing, "", "")), Senha)

        smtp.Credentials = cred

        smtp.EnableSsl = CBool(classPrincipal.GetConfig("email.enableSsl", False, "", ""))

        ' Adiciona os endereços de email

        message.From = New MailAddress(CStr(classPrincipal.GetConfig("email.Endereco", Nothing, "", "")))

        ' Dados da mensagem (Assunto e conteúdo)
        message.Subject = "LC" & " [" & Format(classPrincipal.usuario.id, "000") & "-" & classPrincipal.usuario.nome & "] - " & Assunto

        If CaminhoArquivoAnexo IsNot Nothing AndAlso Not IsDBNull(CaminhoArquivoAnexo) Then
            message.Attachments.Clear()
            message.Attachments.Add(New System.Net.Mail.Attachment(CaminhoArquivoAnexo, NomeAnexo, Nothing))
        End If

        ' The body is sent as plain text, so line breaks typed in the box are kept.
        message.IsBodyHtml = False
        message.Body = Me.txtMensagem.Text

        Dim aguarde As New frmAguarde

        ' The wait form is owned by this form. The Finally block closes it whether the send
        ' succeeds or fails.
        aguarde.Show(Me)

        Try
            For Each end1 As String In sEnd
                ' A malformed address throws here, inside the Try, so the error is shown to the user.
                message.To.Add(New MailAddress(end1))
            Next
            ' Send is synchronous, so the UI blocks until the server replies or throws.
            smtp.Send(message)
        Catch ex As Exception
            MsgBox("Erro ao enviar email: " & vbCrLf & vbCrLf & ex.Message, vbOKOnly + vbExclamation, "Erro")
        Finally
            aguarde.Close()
            ' The attachment stream belongs to the caller and is kept for another send.
            message.Attachments.Clear()
            message.Dispose()
            smtp.Dispose()
        End Try

    End Sub

End Class
