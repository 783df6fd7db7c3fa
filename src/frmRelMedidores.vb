' Builds and shows a Crystal Reports meter report for the date range picked on the form. Imprimir
' first updates rel_medidores in the database, then queries it joined with the meter and uc
' tables, loads RelMedidores.rpt from the rel folder beside the program, fills the header
' subreport and parameters, and hands the document to frmRelatorio. The form stays disabled behind
' a wait window while this runs. On load the range defaults to the current month, read from the
' database server clock.
Imports CrystalDecisions.CrystalReports.Engine
Imports Modulos
Imports ADODB
Imports Apoio.UI
Public Class frmRelMedidores

#Region "Custom"
    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Escape closes the form and Ctrl+P prints, the same as the print button.
    ''' </summary>
    Private Sub frmRelOS_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        ElseIf e.Control = True And e.KeyCode = Keys.P Then
            Call Imprimir()
        End If
    End Sub
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Call Imprimir()
    End Sub
    ''' <summary>
    ''' Each normal exit closes the recordset, re-enables the form and closes the wait window; the
    ''' early return after a failed load does the same inside the Catch.
    ''' </summary>
    Private Sub Imprimir()
        Dim cryRptRel As New ReportDocument
        Dim strSql As String = "", rst As New Recordset
        Me.Enabled = False
        Dim frm As New frmAguarde
        frm.Show(Me)

        ' Only for this one company setting, copies each uc region into rm.ti for rows in the
        ' period, matched on both consumer and meter.
        If strNomeEmpresa = "pritavex" Then
            Call Executar("Update " &
                          "`rel_medidores` rm, " &
                          "(Select * FROM uc) uc  " &
                          "Set rm.ti = uc.regiao  " &
                          "WHERE rm.`id_consumidor` = uc.`id_consumidor` And rm.`id_medidor` = uc.`id_medidor`" &
                          " AND data between '" & Format(dtpDataInicial.Value, "yyyy-MM-dd 00:00:00") & "' and '" & Format(dtpDataFinal.Value, "yyyy-MM-dd 23:59:59") & "' ", True, True, 0)
        End If

        ' Fills id_uc from os for the whole table, not just the period, so the join on uc.id below
        ' can find each row's unit; rows whose id_uc matches no uc row are left out of the report.
        Call Executar("UPDATE `rel_medidores` rm, os " &
                      "SET rm.id_uc = os.`id_uc` " &
                      "WHERE rm.`id` = os.id;", True, True, 0)

        ' The meter table is read from the database named in strBD_Medicao.
        strSql = "SELECT rm.*, med.`numero`, med.`id_almox`, uc.`zlc` FROM rel_medidores rm, `" & strBD_Medicao & "`.`medidor` med, uc"
        strSql = strSql & " WHERE rm.`id_medidor` = med.`id` AND rm.`id_uc` = uc.`id`"
        ' The period runs from midnight of the start day to the last second of the
        ' end day.
        strSql = strSql & " AND data between '" & Format(dtpDataInicial.Value, "yyyy-MM-dd 00:00:00") & "' and '" & Format(dtpDataFinal.Value, "yyyy-MM-dd 23:59:59") & "' ORDER BY data"
        If classMySQL.Consultar(strSql, rst, True, True) Then
            If rst.RecordCount > 0 Then
                Try
                    cryRptRel.Load(My.Application.Info.DirectoryPath & "\rel\RelMedidores.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelMedidores.rpt`!", MsgBoxStyle.Critical)
                    rst.Close()
                    Me.Enabled = True
                    frm.Close()
                    cryRptRel.Dispose()
                    Exit Sub
                End Try
                cryRptRel.SetDataSource(rst)

                cryRptRel.Subreports("cab_paisagem.rpt").SetDataSource(GetCabecalhoRelatorio("Relatório de Medidores", "Período de " & Format(dtpDataInicial.Value, "dd/MM/yyyy") & " até " & Format(dtpDataFinal.Value, "dd/MM/yyyy"), ""))

                ' Counts every rel_medidores row in the period, including rows the joins drop, so
                ' the total can exceed the listed lines; it falls back to "0".
                cryRptRel.SetParameterValue("pQuantidadeTotal", GetValorCampoTabela("COUNT(*)", "rel_medidores", "data between '" & Format(dtpDataInicial.Value, "yyyy-MM-dd 00:00:00") & "' and '" & Format(dtpDataFinal.Value, "yyyy-MM-dd 23:59:59") & "'", "0", True, ""))
                cryRptRel.SetParameterValue("pDetalhado", IIf(chkDetalhado.Checked, "1", "0"))

                Dim frmR As New frmRelatorio
                frmR.Text = "Relatório de Medidores"
                ' The document now belongs to frmRelatorio, so this path does not dispose it.
                frmR.cryRpt = cryRptRel
                frmR.Show(Me)
            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                cryRptRel.Dispose()
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
            cryRptRel.Dispose()
        End If
        rst.Close()
        Me.Enabled = True
        frm.Close()
    End Sub
    Private Sub frmRelMedidores_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dataInicial As Date, dataFinal As Date

        ' The first day of the server's current month; for example, a server time in March gives 1
        ' March to 31 March.
        dataInicial = "01/" & Format(GetDataHoraMySQL, "MM/yyyy")
        dataFinal = dataInicial.AddMonths(1).AddDays(-1)

        dtpDataInicial.Value = dataInicial
        dtpDataFinal.Value = dataFinal
    End Sub

    Private Sub dtpDataInicial_ValueChanged(sender As Object, e As EventArgs) Handles dtpDataInicial.ValueChanged
        ' Falls back to 01/01/1990 when the table has no rows. The start day is taken at 23:59:59,
        ' so the notice appears only when that whole day ends before the first record; it also
        ' fires when Load sets the picker.
        Dim dtImplantado As Date = GetValorCampoTabela("MIN(DATA)", "rel_medidores", "", "01/01/1990", True, "")
        Dim dtInicio As Date = Format(dtpDataInicial.Value, "dd/MM/yyyy 23:59:59")

        If dtInicio < dtImplantado Then
            MsgBox("Relatório implantado em: " & Format(dtImplantado, "dd/MM/yyyy HH:mm:ss"), MsgBoxStyle.Information)
        End If
    End Sub

#End Region

End Class
