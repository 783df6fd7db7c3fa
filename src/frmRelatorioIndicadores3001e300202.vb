Imports Modulos
Imports System.Data

''' <summary>
''' Indicadores das ligações novas (30.01) e das religações de urgência (30.02.02): as ordens concluídas
''' no período, com o tempo de atendimento (dias úteis nas ligações, horas nas religações), o prazo da
''' classificação comercial (urbano ou rural) e se passaram dele; no cabeçalho, a quantidade, o tempo
''' médio e quantas ficaram fora do prazo.
''' </summary>
Public Class frmRelatorioIndicadores3001e300202

    Public Enum TipoOS
        NovaLigacao
        ReligacaoUrgencia
    End Enum

    Private ipTipoOS As TipoOS

    Public Sub New(ByVal pTipoOS As TipoOS)
        InitializeComponent()
        ipTipoOS = pTipoOS
        Me.Text = If(pTipoOS = TipoOS.NovaLigacao, "Indicadores - Novas Ligações (30.01)", "Indicadores - Religações de Urgência (30.02.02)")
    End Sub

    Private Sub frmRelatorioIndicadores3001e300202_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim dtServidor As Date = classPrincipal.GetDataHoraMySQL
        ' The default period is taken from the MySQL server clock, not the local PC. DateSerial
        ' accepts out-of-range parts: day 0 of the next month rolls back to the last day of the
        ' current month, and month 13 in December rolls into January of the next year.
        dtpDataInicial.Value = DateSerial(dtServidor.Year, dtServidor.Month, 1)
        ' Together with the line above, this sets the default range from the first to the last day
        ' of the current month.
        dtpDataFinal.Value = DateSerial(dtServidor.Year, dtServidor.Month + 1, 0)
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If dtpDataInicial.Value.Date > dtpDataFinal.Value.Date Then
            MsgBox("A data inicial não pode ser maior do que a data final!", MsgBoxStyle.Exclamation)
            dtpDataInicial.Select()
            Exit Sub
        End If

        ' Selects the time unit. "DU" goes to GetQuantidadeHorasOuDias, and later picks the "dias
        ' úteis" or "horas" label in the header.
        Dim strPadrao As String = If(ipTipoOS = TipoOS.NovaLigacao, "DU", "HS")
        ' A null ti counts as urban ('U') and picks prazo_urbano or prazo_rural. A missing start
        ' date falls back to the conclusion date, so the measured time is zero. The upper bound is
        ' the final date plus one day, exclusive, so the whole final day is included. Cancelled
        ' orders are left out. The LEFT JOIN leaves prazo null when the classification row is
        ' missing.
        Dim rstOrdens As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`id` AS `protocolo`, `os`.`id_sub` AS `sub`, `os`.`nome`, IFNULL(`os`.`ti`, 'U') AS `ti`, " &
                                                                         "IFNULL(`os`.`data`, `os`.`data_conclusao`) AS `data`, `os`.`data_conclusao`, IF(IFNULL(`os`.`ti`, 'U') = 'R', `cc`.`prazo_rural`, `cc`.`prazo_urbano`) AS `prazo` " &
                                                                         "FROM `os` LEFT JOIN `classificacao_comercial` `cc` ON `cc`.`id` = `os`.`id_class_comercial` " &
                                                                         "WHERE `os`.`id_class_comercial` = ? AND `os`.`data_conclusao` >= ? AND `os`.`data_conclusao` < ? AND `os`.`data_cancelamento` IS NULL " &
                                                                         "ORDER BY `os`.`data_conclusao`",
                                                                         If(ipTipoOS = TipoOS.NovaLigacao, "30.01", "30.02.02"), Format(dtpDataInicial.Value, "yyyy-MM-dd"), Format(dtpDataFinal.Value.AddDays(1), "yyyy-MM-dd"))
        ' This check also guarantees a non-zero row count for the average computed below.
        If rstOrdens.RecordCount = 0 Then
            MsgBox("Sem registros para imprimir!", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim dtbIndicador As DataTable = classPrincipal.Convert_Record_Set_To_DataTable(rstOrdens)
        Dim dblTempoTotal As Double = 0
        Dim intForaPrazo As Integer = 0
        ' These computed columns are added after the conversion and are filled row by row in the
        ' loop.
        dtbIndicador.Columns.Add("tempo", GetType(Double))
        dtbIndicador.Columns.Add("fora_prazo", GetType(String))
        For Each drOrdem As DataRow In dtbIndicador.Rows
            ' Each time is rounded to 2 decimals before it is added to the total, so the average
            ' is built from the rounded values.
            drOrdem("tempo") = Math.Round(classRelatorio.GetQuantidadeHorasOuDias(drOrdem("data"), drOrdem("data_conclusao"), strPadrao), 2)
            dblTempoTotal += drOrdem("tempo")
            ' Val of a null or empty prazo gives 0, which means no deadline, and the row is marked
            ' "Não". The comparison is strict: with a prazo of 5, a time of 5.5 is "Sim" but a
            ' time of 5 is "Não".
            If Val(drOrdem("prazo").ToString) > 0 AndAlso drOrdem("tempo") > Val(drOrdem("prazo").ToString) Then
                drOrdem("fora_prazo") = "Sim"
                intForaPrazo += 1
            Else
                drOrdem("fora_prazo") = "Não"
            End If
        Next

        Dim cryRpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Try
            ' The .rpt file is looked up in the rel folder next to the executable.
            cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\RelIndicadores3001e300202.rpt")
        Catch ex As Exception
            MsgBox("Não foi possível localizar o arquivo `RelIndicadores3001e300202.rpt`!", MsgBoxStyle.Critical)
            Exit Sub
        End Try
        cryRpt.SetDataSource(dtbIndicador)
        ' The average is the total divided by the count. For example, three orders taking 2, 3 and
        ' 7 give 12 / 3, printed as "4.00".
        cryRpt.Subreports("cab_retrato.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio(Me.Text, "Período: " & Format(dtpDataInicial.Value, "dd/MM/yyyy") & " a " & Format(dtpDataFinal.Value, "dd/MM/yyyy"),
                                                                                                 "Quantidade: " & dtbIndicador.Rows.Count & " - Tempo médio: " & Format(dblTempoTotal / dtbIndicador.Rows.Count, "0.00") & If(strPadrao = "DU", " dias úteis", " horas") & " - Fora do prazo: " & intForaPrazo))

        Dim frm As New Apoio.UI.frmRelatorio
        frm.Text = Me.Text
        ' The viewer form receives the loaded report and is shown non-modally, with this form as
        ' its owner.
        frm.cryRpt = cryRpt
        frm.Show(Me)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
