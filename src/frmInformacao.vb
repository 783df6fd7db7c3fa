' Shows the text of an HTML file in a browser control, with print and close buttons, and logs the
' form's opening and closing through classPrincipal.InserirRegistro. The constructor stores the
' path, protocol and party data and writes an "I" record. Load then reads the file into the
' browser. FormClosed writes an "F" record, brings the owner forward and disposes the form.
Imports System.IO
Public Class frmInformacao
    Dim caminhoHtml As String = ""
    Dim protocolo As String = ""
    Dim codigoClassificacaoComercial As String = ""

    Private id_consumidor As Integer
    Private nome_consumidor As String
    Private id_uc As Integer
    Private nome_uc As String
    Private id_reclamante As Integer
    Private nome_reclamante As String

    Public Sub New(ByVal pCaminhoHtml As String, ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pIdConsumidor As Integer, ByVal pNomeConsumidor As String, ByVal pIdUc As Integer, ByVal pNomeUc As String, ByVal pIdReclamante As Integer, ByVal pNomeReclamante As String)
        InitializeComponent()
        caminhoHtml = pCaminhoHtml
        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        Me.id_consumidor = pIdConsumidor
        Me.nome_consumidor = pNomeConsumidor
        Me.id_uc = pIdUc
        Me.nome_uc = pNomeUc
        Me.id_reclamante = pIdReclamante
        Me.nome_reclamante = pNomeReclamante
        ' The "I" record is written while the form is built, before it is shown, so it is logged
        ' even if the form is never displayed.
        Call Modulos.classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, Me.id_consumidor, Me.nome_consumidor, Me.id_uc, Me.nome_uc, Me.id_reclamante, Me.nome_reclamante, "")
    End Sub
    Private Sub frmAtendimentoComercialTipoInstrucoes_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The closing record keeps only the protocol and classification code and sends zero or
        ' empty values for all party fields.
        Call Modulos.classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        ' The form needs an owner when shown; otherwise Owner is Nothing and this line throws.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmAtendimentoComercialTipoInstrucoes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The whole file is read at load time, so a missing or unreadable path raises an exception
        ' here.
        Me.WebBrowser1.DocumentText = File.ReadAllText(caminhoHtml)
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        WebBrowser1.ShowPrintDialog()
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
