Imports Modulos

''' <summary>
''' Manobra de uma falta de energia (OS 200.01): as unidades consumidoras atingidas, gravadas como
''' lista de códigos separados por vírgula em os_falta_energia_ucs_atingidas, de onde a tela de OS
''' soma o total de UCs atingidas.
''' </summary>
Public Class frmOrdemServico_Manobra

    Private os_id As Double
    Private os_id_sub As Integer
    ''' <summary>
    ''' This holds the list passed in by the caller, or the saved list if none was passed. It is
    ''' only read on Load, while edits go to the list view.
    ''' </summary>
    Private ucs_atingidas As String

    Public Sub New(ByVal pProtocolo As Double, ByVal pSubProtocolo As Integer, ByVal pUcsAtingidas As String)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
        ucs_atingidas = pUcsAtingidas
    End Sub

    Private Sub frmOrdemServico_Manobra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProtocolo.Text = os_id & "-" & os_id_sub
        ' An empty argument means the saved list is loaded. Appending "" turns a null from the
        ' lookup into an empty string before it is split.
        If ucs_atingidas = "" Then ucs_atingidas = classPrincipal.GetValorCampoTabela("`ucs_atingidas`", "`os_falta_energia_ucs_atingidas`", "`protocolo` = " & os_id & " AND `protocolo_sub` = " & os_id_sub, "", False) & ""
        ' Pieces that are empty or not numbers give Val 0 and are skipped. For example, "12, 7,,x"
        ' adds units 12 and 7. Repeats are dropped by AdicionarUC.
        For Each strUc As String In ucs_atingidas.Split(","c)
            If Val(strUc) > 0 Then AdicionarUC(CInt(Val(strUc)))
        Next
    End Sub

    ''' <summary>Põe a UC na lista; False se ela não existe ou já está na lista.</summary>
    Private Function AdicionarUC(ByVal pIdUc As Integer) As Boolean
        ' Items are keyed by the unit id as text, so duplicates are refused before any query runs.
        If lvUcs.Items.ContainsKey(pIdUc.ToString) Then Return False
        ' Only the uc table is searched, so a unit that exists only in uc_nova_ligacao is refused.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `nome`, `endereco`, `bairro` FROM `uc` WHERE `id` = ?", pIdUc)
        If rs.EOF Then Return False
        With lvUcs.Items.Add(pIdUc.ToString, pIdUc.ToString, -1)
            .SubItems.Add(rs.Fields("nome").Value.ToString)
            .SubItems.Add(rs.Fields("endereco").Value.ToString & " - " & rs.Fields("bairro").Value.ToString)
        End With
        ' The count label is refreshed on every successful add, including each add made on Load.
        lblTotal.Text = lvUcs.Items.Count & " UC(s) atingida(s)"
        Return True
    End Function

    Private Sub btAdicionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAdicionar.Click
        ' OrElse skips AdicionarUC when the code is 0 or not a number. Either failure shows the
        ' same message.
        If Val(txtCodigoUC.Text) <= 0 OrElse Not AdicionarUC(CInt(Val(txtCodigoUC.Text))) Then
            MsgBox("Unidade consumidora não encontrada ou já incluída!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        End If
        txtCodigoUC.Clear()
        txtCodigoUC.Select()
    End Sub

    Private Sub txtCodigoUC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCodigoUC.KeyDown
        ' Enter in the code box runs the add button, including its message, clearing and
        ' refocusing.
        If e.KeyCode = Keys.Enter Then btAdicionar.PerformClick()
    End Sub

    Private Sub btRemover_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btRemover.Click
        For Each item As ListViewItem In lvUcs.SelectedItems
            item.Remove()
        Next
        ' The label is refreshed once, after all selected items have been removed.
        lblTotal.Text = lvUcs.Items.Count & " UC(s) atingida(s)"
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' Ids are joined in list order without spaces, for example "12,7". An empty list stores an
        ' empty string, and the next Load then reads that empty string back from the table.
        Dim strUcs As String = String.Join(",", lvUcs.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' REPLACE INTO deletes any existing row that clashes on a unique key before inserting, so
        ' saving overwrites the earlier list together with its user and time.
        classMySQL.ExecutarParametros("REPLACE INTO `os_falta_energia_ucs_atingidas` (`protocolo`, `protocolo_sub`, `ucs_atingidas`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, NOW())",
                                      os_id, os_id_sub, strUcs, classPrincipal.usuario.id)
        ' The history entry records only the count. Zeros are passed for unit, consumer and the
        ' third id.
        classPrincipal.GravarHistoricoOs("MANOBRA: " & lvUcs.Items.Count & " UC(S) ATINGIDA(S)", 0, 0, 0, os_id, os_id_sub)
        Me.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
