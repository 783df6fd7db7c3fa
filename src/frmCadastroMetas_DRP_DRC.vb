' Lists the rows of drp_drc_metas in the grid, newest first, adds a row from a date and two goal
' fields, and deletes the row whose id was picked in the grid. Saving and deleting both end by
' calling carregarRegistros, so the grid and the total label are rebuilt after each change. Delete
' only works after a grid click has copied an id into txtCodigoPrincipal. Pressing Enter moves
' from the date to DRP, then to DRC, and then triggers Save.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB

Public Class frmCadastroMetas_DRP_DRC
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmCadastroMetas_DRP_DRC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        carregarRegistros()
    End Sub

    ''' <summary>
    ''' The grid is cleared and refilled on each call, and i counts the rows added. If Consultar
    ''' returns False, i stays 0 and the label shows "Total de Registros: 0".
    ''' </summary>
    Private Sub carregarRegistros()

        Dim sql As String
        Dim rs As New Recordset
        Dim i As Integer

        dgvApuracao.Rows.Clear()
        sql = "SELECT * FROM drp_drc_metas ORDER BY  `data_cadastro` DESC "
        If Consultar(sql, rs, True, True) Then
            Do Until rs.EOF
                ' Values go in the order id, date as dd/MM/yyyy, then both goals in "Standard"
                ' format (thousands separators and two decimals), matching grid columns 0 to 3.
                ' dgvApuracao_Click reads the id back from column 0.
                dgvApuracao.Rows.Add(rs.Fields("id").Value, Format(rs.Fields("data_cadastro").Value, "dd/MM/yyyy"), Format(rs.Fields("drp_meta").Value, "Standard"), Format(rs.Fields("drc_meta").Value, "Standard"))
                i = i + 1
                rs.MoveNext()
            Loop

            dgvApuracao.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvApuracao.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvApuracao.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvApuracao.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            dgvApuracao.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            rs.Close()
        End If
        lblTotal.Text = "Total de Registros: " & i

    End Sub

    Private Sub txtValorDRP_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorDRP.KeyPress
        SomenteDouble(e.KeyChar, txtValorDRP, False)
    End Sub

    Private Sub txtValorDRC_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtValorDRC.KeyPress
        SomenteDouble(e.KeyChar, txtValorDRC, False)
    End Sub

    Private Sub txtValorDRP_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtValorDRP.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtValorDRC.Focus()
        End If
    End Sub

    Private Sub txtValorDRC_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtValorDRC.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter in the last field submits the form through the same handler as clicking Save.
            btSalvar.PerformClick()

        End If
    End Sub

    Private Sub txtDataCadastro_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles txtDataCadastro.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtValorDRP.Focus()
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim mensagem As String = ""
        If VerificarCampos(mensagem) = False Then
            MsgBox(mensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        Dim sql As String
        sql = "insert into drp_drc_metas set "
        ' The date is written as yyyy-MM-dd whatever the display format of the picker.
        sql = sql & "data_cadastro='" & Format(txtDataCadastro.Value, "yyyy-MM-dd") & "',"
        ' Commas become periods because Val only reads a period as the decimal separator. For
        ' example, "12,5" becomes "12.5", Val gives 12.5, and Str writes " 12.5" with a leading
        ' space for a positive number.
        sql = sql & "drp_meta=" & Str(Val(Replace(txtValorDRP.Text.Trim, ",", "."))) & ","
        sql = sql & "drc_meta=" & Str(Val(Replace(txtValorDRC.Text.Trim, ",", "."))) & " "

        If Executar(sql, True, True, 0) = False Then
            Exit Sub
        End If

        MsgBox("Registro salvo com sucesso.", MsgBoxStyle.Information, "MelreLia")
        limparCampos()
        carregarRegistros()

    End Sub

    Private Sub btExcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        If txtCodigoPrincipal.Text.Length > 0 Then
            If MsgBox("Deseja realmente excluir esse registro?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Excluir") = MsgBoxResult.No Then
                Exit Sub
            End If
            ' Val turns non-numeric text into 0, so the delete then targets id 0.
            Dim sql As String = "delete from drp_drc_metas where id =" & Str(Val(txtCodigoPrincipal.Text))
            If Executar(sql, True, True, 0) = False Then
                Exit Sub
            End If
            MsgBox("Registro excluído com sucesso.", MsgBoxStyle.Information, "Confirmação")
            ' Clearing the id makes a second Delete fall into the "Não existe registro" branch
            ' until another row is clicked.
            txtCodigoPrincipal.Text = ""
            carregarRegistros()
        Else
            MsgBox("Não existe registro para exclusão !", MsgBoxStyle.Information, "Atenção")
        End If
    End Sub

    ''' <summary>
    ''' Every check runs, so all failing messages are joined, one per line, before returning False.
    ''' DRP and DRC are only checked for being non-empty.
    ''' </summary>
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean
        Dim resultado As Boolean = True

        If IsDate(txtDataCadastro.Text) = False Then
            resultado = False
            mensagem = "Data de cadastro não está com as informações corretas." & vbCrLf
        End If

        If txtValorDRP.Text.Length <= 0 Then
            resultado = False
            mensagem = mensagem & "O Campo indicador DRP é obrigátorio" & vbCrLf
        End If

        If txtValorDRC.Text.Length <= 0 Then
            resultado = False
            mensagem = mensagem & "O Campo indicador DRC é obrigátorio" & vbCrLf
        End If

        Return resultado
    End Function

    Private Sub limparCampos()
        ' The date picker is left alone, so entries made one after another keep the same date.
        txtValorDRP.Text = "" : txtValorDRC.Text = ""
    End Sub

    Private Sub dgvApuracao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvApuracao.Click
        If dgvApuracao.Rows.Count > 0 Then
            ' The id is taken from column 0 of the current row, the cell filled with
            ' rs.Fields("id") when the grid was loaded.
            txtCodigoPrincipal.Text = dgvApuracao.Item(0, dgvApuracao.CurrentRow.Index).Value
        End If
    End Sub
End Class
