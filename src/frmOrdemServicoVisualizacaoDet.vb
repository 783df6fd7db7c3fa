Imports Modulos

''' <summary>
''' Detalhes da OS: cada campo da ordem de serviço (linha de `os` com a sequência dada) e o seu valor.
''' </summary>
Public Class frmOrdemServicoVisualizacaoDet

    ''' <summary>
    ''' The key used to find the single os row, set once by the constructor and read on Load.
    ''' </summary>
    Private sequencia_os As Double

    Public Sub New(ByVal pSequencia As Double)
        InitializeComponent()
        sequencia_os = pSequencia
    End Sub

    Private Sub frmOrdemServicoVisualizacaoDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If several os rows share this sequencia_os, only the first one returned is shown.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `os` WHERE `sequencia_os` = ?", sequencia_os)
        dtgDetalhes.Rows.Clear()
        If rs.EOF Then
            MsgBox("Ordem de serviço " & sequencia_os & " não encontrada!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        Me.Text = "Detalhes da OS " & rs.Fields("id").Value & "-" & rs.Fields("id_sub").Value
        ' Each column becomes a grid row of its name and value, with null values shown as empty.
        For intCampo As Integer = 0 To rs.Fields.Count - 1
            Dim objValor As Object = rs.Fields(intCampo).Value
            ' Byte-array values, such as binary columns, are skipped, so they add no row.
            If Not TypeOf objValor Is Byte() Then dtgDetalhes.Rows.Add(rs.Fields(intCampo).Name, IIf(IsDBNull(objValor), "", objValor))
        Next
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
