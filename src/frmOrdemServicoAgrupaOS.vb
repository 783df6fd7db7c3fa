' Lists the service orders grouped under one parent protocol and sub, read-only. The constructor
' stores the pair. Load shows the pair in text boxes and fills the grid. The grid query is built
' from a text template with both values escaped, so the form must be created through this
' constructor.
Imports Modulos.classMySQL

Public Class frmOrdemServicoAgrupaOS

  Private _protocolo As String
  Private _protocolo_sub As String

  ''' <summary>
  ''' The pieces are joined with no separator. The LEFT JOINs keep each grouping row even when no
  ''' matching os or uc row exists, leaving Consumidor and Endereço empty.
  ''' </summary>
  Private sql_Agrupadas() As String =
    {
    "SELECT `protocolo_agrupado` AS `Protocolo`, `sub_agrupado` AS `Sub`, `os`.`nome` AS `Consumidor`, `uc`.`endereco` AS `Endereço`" & vbCrLf,
    "FROM `ordem_servico_agrupamento` " & vbCrLf,
    "LEFT JOIN `os` ON `os`.`id` = `ordem_servico_agrupamento`.`protocolo_agrupado` AND `os`.`id_sub` = `ordem_servico_agrupamento`.`sub_agrupado` " & vbCrLf,
    "LEFT JOIN `uc` ON `os`.`id_uc` = `uc`.`id` " & vbCrLf,
    "WHERE 1 = 1 " & vbCrLf,
    "  AND `protocolo_mae` = '{protocolo}'" & vbCrLf,
    "  AND `sub_mae` = '{sub}'"
    }

  Public Sub New(protocolo As String, protocolo_sub As String)
    InitializeComponent()
    _protocolo = protocolo
    _protocolo_sub = protocolo_sub
  End Sub

  Private Sub frmOrdemServicoAgrupaOS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    txtProtocolo.Text = _protocolo
    txtProtocoloSub.Text = _protocolo_sub
    ' carrega grid
    CarregaGrid(dgvAgrupadas)
  End Sub

  Private Sub CarregaGrid(sender As DataGridView)
    ' For example, protocol O'10 becomes `protocolo_mae` = 'O''10'. A Nothing value removes its
    ' placeholder, giving the empty literal ''.
    Dim sql = String.Join("", sql_Agrupadas).Replace("{protocolo}", EscapaValor(_protocolo)).Replace("{sub}", EscapaValor(_protocolo_sub))
    FillDataGrid(sql, sender)
  End Sub

  Private Shared Function EscapaValor(valor As String) As String
    If valor Is Nothing Then Return valor
    ' Backslashes are doubled first, so the backslash added for a quote is not doubled again.
    Return valor.Replace("\", "\\").Replace("'", "''")
  End Function
End Class
