' Lets the user look up and print saved DRP/DRC figures for one competence (month/year) typed into
' txtMesAno. The search button or the Enter key runs buscarCompetenciaSalva, which reads the rows
' of drp_drc_impressao for that month into dgvDRP_DRC and appends a totals row. The print button
' runs imprimirDRP_DRC, which queries the same table again and passes the rows to a Crystal
' Reports file. Printing does not need a search first: the two paths share only the text in
' txtMesAno. Both turn that text into the integer key ano_mes (year then month), so both expect
' the month in the first two characters and the year in the next four.
Imports ADODB
Imports Modulos.classPrincipal
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos

Public Class FrmConsultaDRP_DRC

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only empty text is rejected here; an otherwise malformed competence reaches imprimirDRP_DRC,
    ''' where CInt throws on non-numeric text.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência para impressão.", MsgBoxStyle.Critical, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If

        imprimirDRP_DRC()

    End Sub

    ''' <summary>
    ''' These two running totals are reset at the start of each search and feed the TOTAL row
    ''' appended after the loop. contadorEUSD counts the qualifying rows, and contadorRes sums their
    ''' rounded ressarcir values.
    ''' </summary>
    Dim contadorEUSD As Double
    Dim contadorRes As Double

    Private Sub buscarCompetenciaSalva()
        Dim strSQL As String
        Dim rec As New Recordset
        Dim contador As Integer = 0
        Dim cadastro As Integer


        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência para realizar os calculos.", MsgBoxStyle.Critical, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If

        ' Both Mid results are strings, so + joins them as text before CInt runs. For example,
        ' "032024" gives "2024" + "03" = "202403", which becomes 202403. Because the key is an
        ' Integer, only digits reach the SQL text; any other input makes CInt throw.
        cadastro = (CInt(Mid(txtMesAno.Text, 3, 4) + Mid(txtMesAno.Text, 1, 2)))

        ' The grid is cleared before the query, so a search that finds nothing leaves it empty
        ' rather than showing the previous month.
        dgvDRP_DRC.Rows.Clear()

        contadorEUSD = 0
        contadorRes = 0

        strSQL = "SELECT * FROM `drp_drc_impressao` WHERE `ano_mes` = " & cadastro

        If classMySQL.Consultar(strSQL, rec, True, True) Then
            If rec.RecordCount > 0 Then
                Do While Not rec.EOF
                    ' The 29 values are placed by position, so their order must match the grid's
                    ' column order. The money fields are formatted with "Standard" for display
                    ' (two decimals with group separators).
                    dgvDRP_DRC.Rows.Add(rec("uc").Value,
                                        rec("zona").Value,
                                        rec("livro").Value,
                                        rec("conta").Value,
                                        rec("classe").Value,
                                        rec("grupo").Value,
                                        rec("nome").Value,
                                        rec("tar").Value,
                                        rec("kwh").Value,
                                        rec("tusd").Value,
                                        rec("kwh2").Value,
                                        rec("tusd2").Value,
                                        rec("kwh3").Value,
                                        rec("tusd3").Value,
                                        rec("kwh4").Value,
                                        rec("tusd4").Value,
                                        Format(rec("eusd").Value, "Standard"),
                                        Format(rec("drp").Value, "Standard"),
                                        Format(rec("drc").Value, "Standard"),
                                        Format(rec("meta_drp").Value, "Standard"),
                                        Format(rec("meta_drc").Value, "Standard"),
                                        rec("k1").Value,
                                        rec("k2").Value,
                                        Format(rec("comp_drp").Value, "Standard"),
                                        Format(rec("comp_drc").Value, "Standard"),
                                        Format(rec("sub_total").Value, "Standard"),
                                        Format(rec("ressarcir").Value, "Standard"),
                                        rec("unid_id").Value,
                                        rec("cons_id").Value)

                    ' A row counts toward the totals only when both sub_total and ressarcir are
                    ' positive. Each ressarcir is rounded to 2 decimals before it is added, so the
                    ' total equals the sum of the displayed values. For example, 10.004 and 5.006
                    ' add 10.00 + 5.01 = 15.01.
                    If rec("sub_total").Value > 0 And rec("ressarcir").Value > 0 Then
                        contadorEUSD += 1
                        contadorRes += Math.Round(rec("ressarcir").Value, 2)
                    End If

                    contador += 1
                    rec.MoveNext()
                Loop

                ' There are 24 blank cells, so "TOTAL" lands in column 24 (comp_drc), the row
                ' count in column 25 (sub_total) and the sum in column 26 (ressarcir). Despite the
                ' "Standard" format, the count column holds a count of rows, not money.
                dgvDRP_DRC.Rows.Add("", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "", "TOTAL", Format(contadorEUSD, "Standard"), Format(contadorRes, "Standard"), "", "")

                ' Alignments are set on every successful search, not once at load. Column 6 (nome)
                ' and the two trailing id columns keep their default alignment.
                dgvDRP_DRC.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(25).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns(26).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                dgvDRP_DRC.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' contador counts every fetched row, including those left out of the totals; the
                ' appended TOTAL row is not included.
                lblTotal.Text = "Total de Registros: " & contador
            Else
                ' An empty result and a failed query show the same message, and the grid stays
                ' empty in both cases.
                MsgBox("Não existe informações para essa competência.", MsgBoxStyle.Critical, "MelreLia.Net")
            End If
        Else
            MsgBox("Não existe informações para essa competência.", MsgBoxStyle.Critical, "MelreLia.Net")
        End If
    End Sub

    Private Sub btBuscar_Click(sender As Object, e As EventArgs) Handles btBuscar.Click
        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência.", MsgBoxStyle.Critical, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If

        ' The same empty-text check is repeated inside buscarCompetenciaSalva, so that method
        ' guards itself whichever path calls it.
        buscarCompetenciaSalva()
    End Sub

    Private Sub imprimirDRP_DRC()
        Dim rptAux As ReportDocument = New ReportDocument
        Dim frmCriaRel As Apoio.UI.frmAguarde = New Apoio.UI.frmAguarde("Aguarde a impressão")
        Dim sqlAux As String = ""
        Dim rstAux As Recordset = New Recordset
        Dim nomRel As String
        Dim mesAno As String
        Dim cadastro As Integer


        ' This is the "MM/YYYY" form passed to the report parameter pMesAno. For example, "032024"
        ' becomes "03/2024".
        mesAno = (Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4))
        cadastro = (CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2)))

        ' Unlike the grid query, this one sorts by uc, so the report's row order can differ from
        ' the grid's.
        sqlAux = "SELECT * FROM `drp_drc_impressao` where `ano_mes` = " & cadastro & " ORDER BY `uc` "

        nomRel = "\rel\relatorioDRP_DRC.rpt"

        If classMySQL.Consultar(sqlAux, rstAux, True, True) Then
            If rstAux.RecordCount > 0 Then
                ' The waiting form opens only once data exists. It is closed below on both the
                ' found-report and the missing-file branches.
                frmCriaRel.Show(Me)

                ' The .rpt is looked up relative to the executable's folder, not the working
                ' directory.
                If IO.File.Exists(My.Application.Info.DirectoryPath & nomRel) Then

                    rptAux.Load(My.Application.Info.DirectoryPath & nomRel)
                    rptAux.SetDataSource(rstAux)
                    ' The header subreport is looked up by its file name. It gets its own data
                    ' source from GetCabecalhoRelatorio, separate from the main recordset.
                    rptAux.Subreports.Item("relatorioCabecalhoPadrao.rpt").SetDataSource(GetCabecalhoRelatorio("Título", "Sub-Título", ""))
                    rptAux.SetParameterValue("pMesAno", mesAno)

                    Dim frm As New Apoio.UI.frmRelatorio
                    ' The loaded ReportDocument is handed to the viewer form, which shows it
                    ' modelessly with this form as owner.
                    frm.cryRpt = rptAux
                    frm.Show(Me)
                Else
                    MsgBox("Relatório não encontrado.", MsgBoxStyle.Critical, "MelreLia.Net")
                End If

                frmCriaRel.Close()
                frmCriaRel = Nothing
            Else
                ' On the print path, an empty result also clears any grid content left from an
                ' earlier search.
                dgvDRP_DRC.Rows.Clear()
                MsgBox("Não existe informações para geração do relatório nessa competência.", MsgBoxStyle.Critical, "MelreLia.Net")
            End If
        Else
            dgvDRP_DRC.Rows.Clear()
            MsgBox("Não existe informações para geração do relatório nessa competência.", MsgBoxStyle.Critical, "MelreLia.Net")
        End If

        rstAux = Nothing
    End Sub

    Private Sub txtMesAno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMesAno.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' PerformClick routes Enter through btBuscar_Click, so the keyboard gets the same
            ' validation as the button.
            btBuscar.PerformClick()
        End If
    End Sub
End Class
