' Dialog that makes the user acknowledge possible vital consumers linked to the given outage
' protocols, then logs that acknowledgement in os_alerta_urgente and closes.
Imports Modulos

Public Class frmOrdemServico_Alerta_Consumidores_Vitais
    Private _protocoloas As String

    Public Sub New(protocolos As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me._protocoloas = protocolos

    End Sub

    ''' <summary>
    ''' OK is enabled only while the box is checked, and the click handler checks again before
    ''' writing.
    ''' </summary>
    Private Sub chkCiente_CheckedChanged(sender As Object, e As EventArgs) Handles chkCiente.CheckedChanged
        btnOk.Enabled = chkCiente.Checked
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        If chkCiente.Checked = False Then
            MessageBox.Show("É necessário estar ciente do aviso antes de continuar.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim sql As String = "INSERT INTO `os_alerta_urgente` (data_hora, descricao) VALUES (NOW(), 'O Usuário " & EscaparSql(classPrincipal.usuario.nome) & " concordou estar ciente que possam ter consumidores vitais relacionados com as faltas de energia dos protocolos " & EscaparSql(Me._protocoloas) & "')"
        classMySQL.Executar(sql, True, True, 0)

        Me.Close()
    End Sub

    ''' <summary>
    ''' Backslashes are doubled before quotes, so an input backslash cannot escape the following
    ''' quote; Nothing passes through and concatenates as empty text.
    ''' </summary>
    Private Shared Function EscaparSql(valor As String) As String
        If valor Is Nothing Then Return valor
        Return valor.Replace("\", "\\").Replace("'", "''")
    End Function
End Class
