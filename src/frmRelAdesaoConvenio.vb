Imports Modulos

''' <summary>
''' Report form: the user picks a convenio and a date range, and the form fills the shared
''' `temp_convenio` scratch table with this machine's rows, then shows them in a Crystal Reports
''' viewer.
''' </summary>
Public Class frmRelAdesaoConvenio

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' The convenio is checked before the date range, so only one message appears per click.
        ' Imprimir runs only when both checks pass.
        If cbConvenio.SelectedIndex = -1 Then
            MsgBox("Por favor, selecione o convênio!", MsgBoxStyle.Exclamation)
            cbConvenio.Select()
        ElseIf dtpDataInicial.Value > dtpDataFinal.Value Then
            MsgBox("A data inicial não pode ser maior do que a data final!", MsgBoxStyle.Exclamation)
            dtpDataInicial.Select()
        Else
            ' The button stays disabled while Imprimir pumps messages through DoEvents, which
            ' blocks a second run from starting. The Finally block re-enables it even if Imprimir
            ' throws.
            btImprimir.Enabled = False
            Try
                Imprimir()
            Finally
                btImprimir.Enabled = True
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the combo with "num - descri" entries from the FatWin `codigos` table, keeping only
    ''' codes that start with 9030, ordered by code.
    ''' </summary>
    Private Sub CarregaComboConvenios(ByRef pComboBox As ComboBox)
        Dim strSQL As String = ""
        Dim rsConvenios As New ADODB.Recordset

        pComboBox.Items.Clear()

        strSQL = "SELECT `num`, `descri` "
        strSQL += "FROM " & classPrincipal.strBD_FatWin & ".`codigos` "
        strSQL += "WHERE LEFT(`num`, 4) = '9030' "
        strSQL += "ORDER BY `num` "

        If classMySQL.Consultar(strSQL, rsConvenios, True, True) Then
            Do While rsConvenios.EOF = False
                ' Imprimir later takes the code back out with Left(..., 10), so each item's text
                ' has to begin with the code itself.
                pComboBox.Items.Add(rsConvenios.Fields("num").Value.ToString & " - " & rsConvenios.Fields("descri").Value.ToString)
                rsConvenios.MoveNext()
                Application.DoEvents()
            Loop
        End If

        ' FindString returns -1 when no item starts with "9030000010". That leaves nothing
        ' selected, and btImprimir_Click then asks the user to choose.
        pComboBox.SelectedIndex = pComboBox.FindString("9030000010")
    End Sub

    Private Sub frmRelAdesaoConvenio_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Brings the owner form back to the front before this form is disposed.
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmRelAdesaoConvenio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The default period comes from the MySQL server's date, not the local clock.
        Dim dtServidor As Date = classPrincipal.GetDataHoraMySQL

        CarregaComboConvenios(cbConvenio)
        cbRegistros.SelectedIndex = 0

        dtpDataInicial.Value = DateSerial(dtServidor.Year, dtServidor.Month, 1)
        ' DateSerial with day 0 of the following month gives the last day of the current month.
        ' For month 12, Month + 1 = 13 rolls into the next year, and day 0 steps back to 31
        ' December.
        dtpDataFinal.Value = DateSerial(dtServidor.Year, dtServidor.Month + 1, 0)
    End Sub

    ''' <summary>
    ''' Builds the report in three phases. First it clears this machine's scratch rows. Then it adds
    ''' convenio adherents that have a captured consumer, and then it adds consumers registered in
    ''' the period that have no row yet. Finally it reads the rows back filtered and sorted. All
    ''' rows carry My.Computer.Name, so runs on different machines do not see each other's data.
    ''' </summary>
    Private Sub Imprimir()
        Dim frmAguarde As New Apoio.UI.frmAguarde("Aguarde! Gerando relatório...")
        Dim strSQL As String = ""
        Dim rsFatWin As New ADODB.Recordset
        Dim rsCaptacao As New ADODB.Recordset
        Dim intContador As Integer = 0
        ' The delete only touches rows tagged with this computer's name, leaving other machines'
        ' results in place.
        Dim strDeleteTempConvenio As String = "DELETE FROM `temp_convenio` WHERE `nome_computador` = '" & My.Computer.Name & "' "
        Dim strOptimizeTempConvenio As String = "OPTIMIZE TABLE `temp_convenio` "

        frmAguarde.Show(Me)

        '=====================================
        '== Deletando outros resultados já calculados pela máquina
        '=====================================
        classMySQL.Executar(strDeleteTempConvenio, True, True, 0)
        classMySQL.Executar(strOptimizeTempConvenio, True, True, 0)

        strSQL = "SELECT "
        strSQL += "`cons_id` AS `consreg_fatwin`, "
        strSQL += "`unid_id` AS `unid_id_fatwin`, "
        ' The zona, livro and conta values are joined into one raw string. It is used as-is to
        ' find the uc row and later split for display.
        strSQL += "CONCAT(`zona`, `livro`, `conta`) AS `zlc`, "
        strSQL += "`convenio` AS `codigo_convenio`, "
        strSQL += "`valor` AS `valor_convenio`, "
        strSQL += "`dt_cadastro` AS `data_adesao_convenio` "
        strSQL += "FROM `fatwin`.`convenios` c "
        ' The first ten characters of the selected combo text are the convenio code.
        strSQL += "WHERE `convenio` = '" & Microsoft.VisualBasic.Left(cbConvenio.SelectedItem.ToString, 10) & "' "
        ' BETWEEN includes both ends. The pickers are formatted as yyyy-MM-dd, so any time of day
        ' they hold is dropped.
        strSQL += "AND `dt_cadastro` BETWEEN '" & Format(dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFinal.Value, "yyyy-MM-dd") & "' "

        If classMySQL.Consultar(strSQL, rsFatWin, True, True) Then
            Do While rsFatWin.EOF = False
                strSQL = "SELECT * "
                strSQL += "FROM `consumidor` "
                strSQL += "WHERE `consreg_fatwin` = " & rsFatWin.Fields("consreg_fatwin").Value & " "

                If classMySQL.Consultar(strSQL, rsCaptacao, True, True) Then
                    ' Adherents with no matching `consumidor` row are skipped, so only captured
                    ' consumers reach the report.
                    If rsCaptacao.RecordCount > 0 Then
                        strSQL = "INSERT INTO `temp_convenio` SET "
                        strSQL += "`id_consumidor` = " & rsCaptacao.Fields("id").Value & ", "
                        strSQL += "`consreg_fatwin` = " & rsFatWin.Fields("consreg_fatwin").Value & ", "
                        strSQL += "`matricula` = " & rsCaptacao.Fields("matricula").Value & ", "
                        strSQL += "`nome` = '" & classPrincipal.SetStringMySql(rsCaptacao.Fields("nome").Value.ToString.ToUpper, True) & "', "
                        strSQL += "`telefone` = '" & classPrincipal.SetStringMySql(rsCaptacao.Fields("telefone").Value.ToString.Trim, True) & "', "
                        strSQL += "`data_cadastro` = '" & Format(rsCaptacao.Fields("data_cadastro").Value, "yyyy-MM-dd") & "', "
                        ' The unit id is looked up in the `uc` table by the unformatted
                        ' concatenated zlc.
                        strSQL += "`id_uc` = " & classPrincipal.GetValorCampoTabela("id", "uc", "zlc = '" & rsFatWin.Fields("zlc").Value.ToString & "'", "0", True, "") & ", "
                        strSQL += "`unid_id_fatwin` = " & rsFatWin.Fields("unid_id_fatwin").Value & ", "
                        ' The zlc is split into 3, 2 and 6 characters. For example, "00102000345"
                        ' becomes "001.02.000345". This assumes an 11-character value; otherwise
                        ' the parts overlap or skip characters.
                        strSQL += "`zlc` = '" & Microsoft.VisualBasic.Left(rsFatWin.Fields("zlc").Value.ToString, 3) & "." & Mid(rsFatWin.Fields("zlc").Value.ToString, 4, 2) & "." & Microsoft.VisualBasic.Right(rsFatWin.Fields("zlc").Value.ToString, 6) & "', "
                        strSQL += "`codigo_convenio` = '" & rsFatWin.Fields("codigo_convenio").Value.ToString & "', "
                        strSQL += "`valor_convenio` = " & classPrincipal.SetDoubleMySql(rsFatWin.Fields("valor_convenio").Value) & ", "
                        strSQL += "`data_adesao_convenio` = '" & Format(rsFatWin.Fields("data_adesao_convenio").Value, "yyyy-MM-dd") & "', "
                        strSQL += "`nome_computador` = '" & My.Computer.Name & "' "

                        classMySQL.Executar(strSQL, True, True, 0)
                    End If

                    ' The recordset is closed so it can be reopened on the next iteration and
                    ' again in the second phase.
                    rsCaptacao.Close()
                End If

                rsFatWin.MoveNext()
                Application.DoEvents()
            Loop

            rsFatWin.Close()
        End If

        ' Second phase: consumers registered in the same period, one row per unit joined from
        ' `uc`.
        strSQL = "SELECT `c`.`id` AS `id_consumidor`, `c`.`consreg_fatwin`, `c`.`matricula`, `c`.`nome`, `c`.`telefone`, `c`.`data_cadastro`, `u`.`id` AS `id_uc`, `u`.`unid_id_fatwin`, `u`.`zlc` "
        strSQL += "FROM `consumidor` `c` INNER JOIN `uc` `u` ON (`c`.`id` = `u`.`id_consumidor`) "
        strSQL += "WHERE `c`.`data_cadastro` BETWEEN '" & Format(dtpDataInicial.Value, "yyyy-MM-dd") & "' AND '" & Format(dtpDataFinal.Value, "yyyy-MM-dd") & "' "

        If classMySQL.Consultar(strSQL, rsCaptacao, True, True) Then
            Do While rsCaptacao.EOF = False
                strSQL = "SELECT COUNT(*) AS `qtde` "
                strSQL += "FROM `temp_convenio` "
                ' A consumer and unit pair already inserted in the first phase is not duplicated.
                strSQL += "WHERE `id_consumidor` = " & rsCaptacao.Fields("id_consumidor").Value & " "
                strSQL += "AND `id_uc` = " & rsCaptacao.Fields("id_uc").Value & " "
                strSQL += "AND `nome_computador` = '" & My.Computer.Name & "' "

                If classMySQL.Consultar(strSQL, rsFatWin, True, True) Then
                    If rsFatWin.Fields("qtde").Value = 0 Then
                        ' This insert leaves `codigo_convenio` and `valor_convenio` unset. The
                        ' final query marks these rows "Não" through `codigo_convenio IS NULL`.
                        strSQL = "INSERT INTO `temp_convenio` SET "
                        strSQL += "`id_consumidor` = " & rsCaptacao.Fields("id_consumidor").Value & ", "
                        ' When the consumer has no FatWin id, its own id is stored in
                        ' `consreg_fatwin` instead.
                        strSQL += "`consreg_fatwin` = " & IIf(IsDBNull(rsCaptacao.Fields("consreg_fatwin").Value), rsCaptacao.Fields("id_consumidor").Value, rsCaptacao.Fields("consreg_fatwin").Value) & ", "
                        strSQL += "`matricula` = " & rsCaptacao.Fields("matricula").Value & ", "
                        strSQL += "`nome` = '" & classPrincipal.SetStringMySql(rsCaptacao.Fields("nome").Value.ToString.ToUpper, True) & "', "
                        strSQL += "`telefone` = '" & classPrincipal.SetStringMySql(rsCaptacao.Fields("telefone").Value.ToString.Trim, True) & "', "
                        strSQL += "`data_cadastro` = '" & Format(rsCaptacao.Fields("data_cadastro").Value, "yyyy-MM-dd") & "', "
                        strSQL += "`id_uc` = " & rsCaptacao.Fields("id_uc").Value & ", "
                        strSQL += "`unid_id_fatwin` = " & rsCaptacao.Fields("unid_id_fatwin").Value & ", "
                        strSQL += "`zlc` = '" & Microsoft.VisualBasic.Left(rsCaptacao.Fields("zlc").Value.ToString, 3) & "." & Mid(rsCaptacao.Fields("zlc").Value.ToString, 4, 2) & "." & Microsoft.VisualBasic.Right(rsCaptacao.Fields("zlc").Value.ToString, 6) & "', "
                        strSQL += "`nome_computador` = '" & My.Computer.Name & "' "

                        classMySQL.Executar(strSQL, True, True, 0)
                    End If

                    ' `rsFatWin` is reused for each count query and for the final report query, so
                    ' it is closed here.
                    rsFatWin.Close()
                End If

                rsCaptacao.MoveNext()
                Application.DoEvents()
            Loop

            rsCaptacao.Close()
        End If

        '=====================================
        '== Criando Objeto do Relatório
        '=====================================
        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        ' For convenio rows, the `data_cadastro` column shows the adhesion date; for other rows it
        ' shows the registration date. The same expression drives the date ordering below.
        strSQL = "SELECT `matricula`, `zlc`, IF(`codigo_convenio` IS NULL, `data_cadastro`, `data_adesao_convenio`) AS `data_cadastro`, `nome`, `telefone`, IF(`codigo_convenio` IS NULL, 'Não', 'Sim') AS `convenio`, `valor_convenio` "
        strSQL += "FROM `temp_convenio` "
        strSQL += "WHERE `nome_computador` = '" & My.Computer.Name & "' "

        ' Index 0 keeps every row, 1 keeps only rows with a convenio, and 2 keeps only rows
        ' without one.
        Select Case cbRegistros.SelectedIndex
            Case 1 : strSQL += "AND `codigo_convenio` IS NOT NULL "
            Case 2 : strSQL += "AND `codigo_convenio` IS NULL "
        End Select

        ' Select Case True appends the ordering of the first checked radio button. If none is
        ' checked, no ORDER BY is added.
        Select Case True
            Case RadioButton1.Checked : strSQL += "ORDER BY `nome` "
            Case RadioButton2.Checked : strSQL += "ORDER BY `matricula` "
            Case RadioButton3.Checked : strSQL += "ORDER BY IF(`codigo_convenio` IS NULL, `data_cadastro`, `data_adesao_convenio`), `nome` "
        End Select

        If classMySQL.Consultar(strSQL, rsFatWin, True, True) Then
            If rsFatWin.RecordCount > 0 Then
                Try
                    ' The report file is loaded from the `rel` folder beside the executable. If
                    ' loading fails, the wait form is closed and generation stops.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\repConvenio.rpt")
                Catch ex As Exception
                    If Not frmAguarde.IsDisposed Then
                        frmAguarde.Close()
                    End If
                    MsgBox("Não foi possível localizar o arquivo `repConvenio.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                cryRpt.SetDataSource(rsFatWin)
                ' The `cab_retrato.rpt` subreport receives the report title and the selected
                ' convenio text as its header.
                cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Relatório de Convênio", "Convênio: " & cbConvenio.SelectedItem.ToString, ""))

                ' The wait form is closed on every exit path, here before the viewer opens.
                If Not frmAguarde.IsDisposed Then
                    frmAguarde.Close()
                End If

                Dim frm As New Apoio.UI.frmRelatorio

                frm.Text = "Relatório de Convênio"
                ' The viewer form receives the loaded ReportDocument, which already has its data
                ' bound.
                frm.cryRpt = cryRpt
                frm.Show(Me)
            Else
                If Not frmAguarde.IsDisposed Then
                    frmAguarde.Close()
                End If
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Information)
            End If
        Else
            ' When the final query fails, the wait form is closed and no message is shown.
            If Not frmAguarde.IsDisposed Then
                frmAguarde.Close()
            End If
        End If
    End Sub
End Class
