' A filter form for the cut UCs report: it collects a zone/book/account prefix, a route, and an
' optional period, then hands them to ImprimirRelatorioUCsCortadas. On load, the route combo gets
' the distinct routes of uc rows whose situacao is 'C', and the date pickers default to the
' current month taken from the database server clock. The zone, book and account boxes are
' zero-padded when left and emptied of all-zero values when entered. The print button treats those
' all-zero values as blank. Unless the period box is checked, the dates are sent as empty strings.
Imports ADODB
Imports Modulos

Public Class frmRelUCsCortadas

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelUCsCortadas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Mode 0 fills the combo with route codes read from the rota column.
        CarregarComboRota(Me.cmbRota, 0)

        ' Builds a "01/MM/yyyy" string from the server date and converts it implicitly to Date, so
        ' the parse relies on a day-first culture; a server date in March gives the 1st of March.
        Dim dataInicial As Date = "01/" + Format(classPrincipal.GetDataHoraMySQL(), "MM/yyyy")
        ' Adding one month and then subtracting one day gives the month's last day. Starting from
        ' the 1st of February, it reaches the 1st of March and then the last day of February,
        ' including leap years.
        Dim dataFinal As Date = dataInicial.AddMonths(1).AddDays(-1)

        Me.dtpDataInicial.Value = dataInicial
        Me.dtpDataFinal.Value = dataFinal
    End Sub

    ''' <summary>
    ''' Fills the combo with the distinct rota values of uc rows in situacao 'C', preceded by a
    ''' blank item so the user can pick no route.
    ''' </summary>
    Private Sub CarregarComboRota(ByRef cmb As System.Windows.Forms.ComboBox, ByVal modo As Integer)
        'modos: 0 - Código // 1 - Descrição
        Dim sSQL As String
        Dim rsT As New Recordset

        sSQL = "SELECT rota FROM uc where situacao = 'C' GROUP BY rota ORDER BY rota"

        ' Cleared first so that reloading never duplicates items.
        cmb.Items.Clear()

        If classMySQL.Consultar(sSQL, rsT, True, True) = True Then
            ' With no rows, the combo stays completely empty, without even the blank item.
            If rsT.RecordCount > 0 Then
                cmb.Items.Add("")

                While rsT.EOF = False
                    If modo = 0 Then
                        cmb.Items.Add(rsT.Fields("rota").Value)
                    Else
                        cmb.Items.Add(rsT.Fields("descricao").Value)
                    End If

                    rsT.MoveNext()
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the distinct zlc values of uc rows in situacao 'C', adding dots for display. The inner
    ''' INSERT puts a dot before the 6th character, then the outer one puts a dot before the 4th, so
    ''' "01203000345" becomes "012.03.000345".
    ''' </summary>
    Private Sub CarregarComboZLC(ByRef cmb As System.Windows.Forms.ComboBox, ByVal modo As Integer)
        'modos: 0 - Código // 1 - Descrição
        Dim sSQL As String
        Dim rsT As New Recordset

        sSQL = "SELECT INSERT(INSERT(zlc, 6, 0, '.' ), 4, 0, '.' ) AS zlc FROM uc where situacao = 'C' GROUP BY zlc ORDER BY zlc"

        cmb.Items.Clear()

        If classMySQL.Consultar(sSQL, rsT, True, True) = True Then
            If rsT.RecordCount > 0 Then
                cmb.Items.Add("")

                While rsT.EOF = False
                    If modo = 0 Then
                        cmb.Items.Add(rsT.Fields("zlc").Value)
                    Else
                        cmb.Items.Add(rsT.Fields("descricao").Value)
                    End If

                    rsT.MoveNext()
                End While
            End If
        End If
    End Sub

    Private Sub dtpDataInicial_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataInicial.ValueChanged
        ' Gets the earliest DATA in rel_medidores and warns when the chosen start day falls before
        ' it.
        Dim dataMinima As Date = classPrincipal.GetValorCampoTabela("MIN(DATA)", "rel_medidores", "", "01/01/1990", True, "")
        ' Uses the end of the chosen day, so choosing the same day as the minimum never warns:
        ' 23:59:59 is never earlier than any time on that day.
        Dim dataEscolhida As Date = Format(dtpDataInicial.Value, "dd/MM/yyyy 23:59:59")

        If dataEscolhida < dataMinima Then
            ' Only informs the user; the chosen date is kept.
            MsgBox("Relatório implantado em: " + Format(dataMinima, "dd/MM/yyyy HH:mm:ss"), vbInformation)
        End If
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim cZLC As String = ""
        Dim dataInicial As String = ""
        ' These stay empty when the period box is unchecked.
        Dim dataFinal As String = ""

        ' The all-zero values that the Leave handlers write count as blank. Parts are concatenated
        ' in order up to the first blank one, so "012", "00", "000345" gives "012".
        If Not String.IsNullOrEmpty(txtZona.Text) Or Not String.IsNullOrEmpty(txtLivro.Text) Or Not String.IsNullOrEmpty(txtConta.Text) Then
            Dim z As String = ""
            Dim l As String = ""
            Dim c As String = ""

            If Not String.IsNullOrEmpty(txtZona.Text) And txtZona.Text <> "000" Then
                z = txtZona.Text
            End If
            If z <> "" And Not String.IsNullOrEmpty(txtLivro.Text) And txtLivro.Text <> "00" Then
                l = txtLivro.Text
            End If
            If l <> "" And Not String.IsNullOrEmpty(txtConta.Text) And txtConta.Text <> "000000" Then
                c = txtConta.Text
            End If

            cZLC = z & l & c
        End If

        If Me.chkPeriodo.Checked = True Then
            ' yyyy-MM-dd keeps the text independent of the UI culture and drops the time of day.
            dataInicial = dtpDataInicial.Value.ToString("yyyy-MM-dd")
            dataFinal = dtpDataFinal.Value.ToString("yyyy-MM-dd")
        End If

        ' The route goes as the combo text, so the blank item or no selection passes an empty
        ' string.
        Relatorio.UI.modImpressao.ImprimirRelatorioUCsCortadas(Me, dataInicial, dataFinal, cZLC, cmbRota.Text)
    End Sub

#Region "Site Específico"
    ''' <summary>
    ''' Turns Enter into a Tab keystroke so the user can move through zone, book and account with
    ''' Enter; every other key passes through untouched.
    ''' </summary>
    Private Shared Sub ProximoCampo(ByVal e As KeyEventArgs)

        Select Case e.KeyCode
            Case Keys.Enter
                SendKeys.Send("{TAB}")
        End Select
    End Sub

    Private Sub txtZona_KeyDown(sender As Object, e As KeyEventArgs) Handles txtZona.KeyDown
        ProximoCampo(e)
    End Sub

    Private Sub txtLivro_KeyDown(sender As Object, e As KeyEventArgs) Handles txtLivro.KeyDown
        ProximoCampo(e)
    End Sub

    Private Sub txtConta_KeyDown(sender As Object, e As KeyEventArgs) Handles txtConta.KeyDown
        ProximoCampo(e)
    End Sub

    Private Sub txtZona_Enter(sender As Object, e As EventArgs) Handles txtZona.Enter
        ' Selects the whole text so typing replaces it, then clears the "000" written by Leave so
        ' an unused field shows empty while being edited.
        Try
            With txtZona
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With

            If txtZona.Text = "000" Then
                txtZona.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtLivro_Enter(sender As Object, e As EventArgs) Handles txtLivro.Enter
        ' Same as the zone box, with "00" as the blank value.
        Try
            With txtLivro
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With

            If txtLivro.Text = "00" Then
                txtLivro.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtConta_Enter(sender As Object, e As EventArgs) Handles txtConta.Enter
        ' Same as the zone box, with "000000" as the blank value.
        Try
            With txtConta
                .SelectionStart = 0
                .SelectionLength = Len(.Text)
            End With

            If txtConta.Text = "000000" Then
                txtConta.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtZona_Leave(sender As Object, e As EventArgs) Handles txtZona.Leave
        Try
            With txtZona
                ' An empty box becomes 0, so it shows "000"; "12" becomes "012", and "1234" keeps
                ' all four digits. Non-numeric text makes Convert.ToInt64 throw, which shows the
                ' error box and leaves the text as typed.
                .Text = Format(Convert.ToInt64(IIf(String.IsNullOrEmpty(.Text) = True, "0", .Text)), "000")
                .Refresh()
            End With
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtLivro_Leave(sender As Object, e As EventArgs) Handles txtLivro.Leave
        Try
            With txtLivro
                ' Pads to two digits; an empty box shows "00".
                .Text = Format(Convert.ToInt64(IIf(String.IsNullOrEmpty(.Text) = True, "0", .Text)), "00")
                .Refresh()
            End With
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtConta_Leave(sender As Object, e As EventArgs) Handles txtConta.Leave
        Try
            With txtConta
                ' Pads to six digits; an empty box shows "000000".
                .Text = Format(Convert.ToInt64(IIf(String.IsNullOrEmpty(.Text) = True, "0", .Text)), "000000")
                .Refresh()
            End With
        Catch ex As Exception
            MessageBox.Show("Ocorreu um Erro Inesperado. Favor, Contate o Administrador do Sistema ou a Equipe de Suporte de sua localidade! ", "Fatal - Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

    ''' <summary>
    ''' The pickers can only be edited while the period filter is on; btImprimir_Click reads them
    ''' only in that case.
    ''' </summary>
    Private Sub chkPeriodo_CheckedChanged(sender As Object, e As EventArgs) Handles chkPeriodo.CheckedChanged
        If chkPeriodo.Checked = True Then
            dtpDataInicial.Enabled = True
            dtpDataFinal.Enabled = True
        Else
            dtpDataInicial.Enabled = False
            dtpDataFinal.Enabled = False
        End If

        ' Resetting both pickers on every toggle discards the month range set at load.
        dtpDataInicial.ResetText()
        dtpDataFinal.ResetText()
    End Sub

    ''' <summary>
    ''' Clears every filter. The boxes are set to "" directly, without going through Leave, so they
    ''' stay empty rather than zero-padded; the print button treats both forms as blank.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        txtZona.Text = ""
        txtLivro.Text = ""
        txtConta.Text = ""
        cmbRota.SelectedIndex = -1
        ' If the box was checked, this raises CheckedChanged, which disables the pickers.
        chkPeriodo.Checked = False
        dtpDataInicial.ResetText()
        dtpDataFinal.ResetText()
    End Sub
End Class
