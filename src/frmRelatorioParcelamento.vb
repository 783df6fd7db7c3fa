' Builds a MySQL query over installment agreements and their installments, runs it through
' classMySQL.Consultar, and hands the rows to a Crystal Reports document shown in a report form.
' The two radio buttons choose the detailed or summary view. That choice sets which columns the
' query selects and which .rpt file is loaded, and it decides whether the zone, book and account
' boxes can be filled in as filters. The Leave handlers zero-pad those boxes before printing reads
' them. The key handlers map Ctrl+P, Esc and Enter to print, close and move to the next field.
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine

Imports Modulos
Imports Modulos.classPrincipal

Public Class frmRelatorioParcelamento 
    Private Sub btnFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
        Me.DestroyHandle()
    End Sub

    ''' <summary>
    ''' Owner is used without a check, so the form must have been shown with an owner. The owner is
    ''' brought forward before this form is disposed.
    ''' </summary>
    Private Sub frmRelatorioBanco_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Ctrl+P triggers the print button and Esc triggers the close button. SuppressKeyPress keeps
    ''' the keystroke from also reaching the focused control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.Control) Then
            Select Case e.KeyCode

                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()

            End Select
        Else

            Select Case e.KeyCode

                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()

            End Select

        End If
    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit inside a quoted SQL
    ''' literal. For example, O'B\1 becomes O''B\\1. Backslashes are handled first so the quotes
    ''' added afterwards are not doubled again.
    ''' </summary>
    Private Function EscaparSql(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Runs the whole print path: build the SQL, query, pick the .rpt by view, bind the rows and a
    ''' header, open the viewer, then reset the filter boxes.
    ''' </summary>
    Private Sub btImprimir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btImprimir.Click
        Dim cryRpt As New ReportDocument
        Dim sSql As String = ""
        Dim rsConsulta As New Recordset
        Dim strTitulo As String = ""
        Dim strSubTitulo As String = ""

        ' The form stays disabled behind the wait window until the query and report setup finish.
        ' Both the early exit in the Catch and the normal end re-enable it and close the wait
        ' window.
        Me.Enabled = False
        Dim frmAguarde As New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)


        'Select 1-Analitico , 2-SINTETICO
    sSql =  " SELECT DISTINCT "

    ' Only the detailed view selects these per-installment columns. The summary view selects the
    ' agreement id alone, so DISTINCT merges only rows whose values all match within one
    ' agreement.
    If rdbAnalitico.Checked  Then
        sSql +=  "os_parcela.id,"
        sSql +=  "os_parcela.zlc,"
        sSql +=  "os_parcela.nome,"
        sSql +=  "os_parcela.quantidade_parcelas QTDPARCELAS,"
        sSql +=  "os_parcela_det.numero_parcela NUMPARCELA,"
        sSql +=  "os_parcela_det.valor VALORPARCELA,"
    Else
        sSql +=  "os_parcela.id,"
    End If

    sSql +=  "os_parcela.valor_total_divida VALORFATURA,"
    sSql +=  "os_parcela.valor_entrada VALORENTRADA,"
    sSql +=  "os_parcela.valor_parcelado VALORPARCELADO,"
    ' FLAGST is 'P' only when the matching nf row has FLGST = 'P'. A null FLGST, any other value,
    ' or no matching nf row at all gives 'N', because the subquery then returns NULL and the CASE
    ' falls to ELSE.
    sSql +=  "CASE ( "
    sSql +=  "SELECT "
    sSql +=  vbTab & vbTab & "IFNULL(nf.FLGST, 'N') "

    sSql += vbTab & "FROM " & bdFatF
    sSql += ".nf"

    sSql +=  vbTab & "WHERE "
    sSql +=  vbTab & vbTab & "nf.zona = parcelamento.zona"
    sSql +=  vbTab & "AND nf.livro = parcelamento.livro"
    sSql +=  vbTab & "AND nf.conta = parcelamento.conta"
    sSql +=  vbTab & "AND nf.anomes_fat = parcelamento.anomes_fat"
    ' LIMIT 1 keeps the scalar subquery to a single value even when several nf rows share the same
    ' zone, book, account and billing month.
    sSql +=  " LIMIT 1) WHEN 'P' THEN 'P' ELSE 'N' END  AS FLAGST "

    sSql +=  " FROM "
    sSql +=  "os_parcela "
    ' The INNER JOIN drops agreements that have no installment rows, so they never appear in
    ' either view.
    sSql +=  "INNER JOIN os_parcela_det ON os_parcela.id = os_parcela_det.id_parcela "
    ' Because this is a LEFT JOIN, installments without a parcelamento row are kept with NULL
    ' zone, book and account. Any zone, book or account filter below then removes them, since NULL
    ' never equals the typed value.
    sSql +=  "LEFT JOIN " & bdFatF & ".parcelamento ON os_parcela_det.id_parcela = parcelamento.id_parcela "
    sSql +=  "AND os_parcela_det.numero_parcela = parcelamento.numero_parcela "
    sSql +=  " WHERE 1 = 1 "
        ' An empty box adds no filter. The Leave handlers pad only a box that holds text, so an
        ' empty box stays empty.
        If txtZona.Text <> "" Then
            sSql += "AND  parcelamento.zona = '" & EscaparSql(txtZona.Text) & "'"
        End If
        If txtLivro.Text <> "" Then
            sSql += "AND  parcelamento.livro = '" & EscaparSql(txtLivro.Text) & "'"
        End If
        If txtConta.Text <> "" Then
            sSql += "AND  parcelamento.conta = '" & EscaparSql(txtConta.Text) & "'"
        End If

        ' A False return shows the query error. A True return with zero rows shows the no-records
        ' message instead of opening an empty report.
        If classMySQL.Consultar(sSql, rsConsulta, True, True) Then

            If (rsConsulta.RecordCount > 0) Then

                Try

                    If rdbSintetico.Checked Then
                        cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\RelParcelamentoSintetico.rpt")
                    Else
                        cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\RelParcelamento.rpt")
                    End If

                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelParcelamento.rpt`!", MsgBoxStyle.Critical)
                    rsConsulta.Close()
                    Me.Enabled = True
                    frmAguarde.Close()
                    Exit Sub
                End Try

                If rdbSintetico.Checked Then
                    strTitulo = "Relatório de Parcelamentos - SINTÉTICO "

                Else
                    strTitulo = "Relatório de Parcelamentos - ANALÍTICO "
                    strSubTitulo = ""
                End If

                ' The recordset columns, with aliases such as VALORPARCELA and FLAGST, are what
                ' the loaded .rpt binds to.
                cryRpt.SetDataSource(rsConsulta)
                ' The landscape header subreport gets its own data source, built from the title
                ' chosen above. The subtitle stays empty in both views.
                cryRpt.Subreports("cab_paisagem.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(strTitulo, strSubTitulo, ""))

                Dim frmImp As New Apoio.UI.frmRelatorio
                frmImp.Text = "Relatório de Parcelamentos"
                ' The report object passes to the viewer form, which is opened without blocking,
                ' so this method does not dispose it.
                frmImp.cryRpt = cryRpt

                frmImp.Show(Me)
            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If

        rsConsulta.Close()

        Me.Enabled = True

        frmAguarde.Close()

    ' After each print attempt the filter boxes are cleared. They stay enabled only in the
    ' detailed view, so the next run starts with no filters.
    txtZona.Text = ""
    txtLivro.Text = ""
    txtConta.Text = ""
    txtZona.Enabled = rdbAnalitico.Checked
    txtLivro.Enabled = rdbAnalitico.Checked
    txtConta.Enabled = rdbAnalitico.Checked

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' In the summary view the filter boxes are cleared and locked, so no filter from the detailed
    ''' view carries over.
    ''' </summary>
    Private Sub rdbSintetico_CheckedChanged(sender As Object, e As EventArgs) Handles rdbSintetico.CheckedChanged
        txtZona.Text = ""
        txtLivro.Text = ""
        txtConta.Text = ""
        txtZona.Enabled = False
        txtLivro.Enabled = False
        txtConta.Enabled = False

    End Sub

    ''' <summary>
    ''' In the detailed view the filter boxes are unlocked and cleared, so they start empty.
    ''' </summary>
    Private Sub rdbAnalitico_CheckedChanged(sender As Object, e As EventArgs) Handles rdbAnalitico.CheckedChanged
        txtZona.Text = ""
        txtLivro.Text = ""
        txtConta.Text = ""
        txtZona.Enabled = True
        txtLivro.Enabled = True
        txtConta.Enabled = True

    End Sub

    Private Sub txtZona_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZona.Enter
        Try
            With txtZona
                ' Selecting the whole text on entry lets the next keystroke replace the old value
                ' instead of appending to it.
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub txtZona_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZona.Leave
        Try
            With txtZona
                ' An empty box stays empty and "7" becomes "007", matching MaxLength 3.
                ' Non-numeric text throws, the message box appears, and the text stays as typed.
                If Not String.IsNullOrEmpty(.Text) Then .Text = Format(Convert.ToInt64(.Text), "000")
                .Refresh()
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtLivro_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLivro.Enter
        Try
            With txtLivro
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtLivro_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtLivro.Leave
        Try
            With txtLivro
                ' Pads the book number to two digits, so "5" becomes "05". As with the zone box,
                ' an empty box stays empty.
                If Not String.IsNullOrEmpty(.Text) Then .Text = Format(Convert.ToInt64(.Text), "00")
                .Refresh()
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtConta_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConta.Enter
        Try
            With txtConta
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtConta_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtConta.Leave
        Try
            With txtConta
                ' Pads the account number to six digits, so "42" becomes "000042". Non-numeric
                ' text raises the error message and is left as typed.
                If Not String.IsNullOrEmpty(.Text) Then .Text = Format(Convert.ToInt64(.Text), "000000")
                .Refresh()
            End With
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub frmRelatorioParcelamento_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        Dim KeyAscii As Short = Microsoft.VisualBasic.Asc(e.KeyChar)
        Try
            ' Character 13 is Enter. TabEnter turns it into a Tab so focus moves to the next
            ' field.
            If KeyAscii = 13 Then
                TabEnter(KeyAscii, e)
            End If
            ' TabEnter does not change KeyAscii, so the character written back is the one that was
            ' typed. The zero check only matters if KeyAscii is set to 0.
            e.KeyChar = Microsoft.VisualBasic.Chr(KeyAscii)
            If KeyAscii = 0 Then
                e.Handled = True
            End If
        Catch excep As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Key is compared with Keys.Enter, whose value is 13. A match marks the keystroke handled, so
    ''' the control does not receive the Enter, and sends Tab to move focus to the next control.
    ''' </summary>
    Public Sub TabEnter(ByRef Key As Short, ByRef eventArgs As KeyPressEventArgs)
        If Key = System.Windows.Forms.Keys.Enter Then
            eventArgs.Handled = True
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub

End Class
