' Builds a service-order (OS) report for a chosen date range and a chosen set of commercial
' classifications, and shows it in a Crystal Reports viewer form. On load, the form fills the
' classification list with every item checked. It also sets the date pickers to the first and last
' day of the current month, taken from the database server clock. Imprimir builds one WHERE clause
' and uses it twice: first to write per-classification counts into the shared table
' tmp_rel_os_det, which it empties beforehand, then to select the detail rows. The detail rows
' feed the main report and the table feeds subreport 0, so the table has to be filled before the
' report is bound.
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Apoio.UI
Imports Apoio
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmRelOS

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmRelOS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Me.Close()
        ElseIf e.Control And e.KeyCode = Windows.Forms.Keys.P Then
            Call Me.Imprimir()
        End If
    End Sub

    Private Sub frmRelOS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call CarregarListaTipoAtendimento()

        Dim dataAtual As Date = Modulos.classPrincipal.GetDataHoraMySQL()

        With Me
            ' pego a data inicial e final do mes corrente
            Dim iMes As Integer = dataAtual.Month
            Dim dataInicial As Date
            ' The string is built in day/month/year order, so CDate only reads it correctly when
            ' the current culture parses day first.
            dataInicial = CDate("01/" & iMes & "/" & dataAtual.Year)
            If Me.Owner IsNot Nothing Then
                Me.Icon = Me.Owner.Icon
            End If
            Dim dataFinal As Date
            Dim iAno As Integer = dataAtual.Year
            If iMes = 12 Then
                iMes = 0
                iAno += 1
            End If
            dataFinal = CDate("01/" & (iMes + 1) & "/" & iAno)
            dataFinal = dataFinal.AddDays(-1)
            Me.dtpDataInicial.Value = dataInicial
            Me.dtpDataFinal.Value = dataFinal
        End With
    End Sub

    ' Carrega a todos os tipos de atendimento
    Private Sub CarregarListaTipoAtendimento()

        ' Only classifications whose id is longer than two characters are listed.
        Dim Sql As String = "select id,descricao from classificacao_comercial WHERE LENGTH(id)>2"
        Dim rec As ADODB.Recordset = New ADODB.Recordset
        Dim item As ListViewItem = New ListViewItem()
        lvAtend.Items.Clear()
        ' Each row becomes a checked item with the id as its text and the description as a
        ' subitem, so a fresh list selects everything.
        If (Consultar(Sql, rec, True, True)) Then
            If rec.RecordCount > 0 Then
                Do While (Not rec.EOF)
                    item = lvAtend.Items.Add(rec.Fields("id").Value.ToString())
                    item.SubItems.Add(rec.Fields("descricao").Value.ToString())
                    item.Checked = True
                    rec.MoveNext()
                Loop
            End If
        End If

    End Sub
    Private Sub lnkNenhum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkNenhum.Click
        For Each item As ListViewItem In lvAtend.Items
            item.Checked = False
        Next
    End Sub

    Private Sub lnkTodos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lnkTodos.Click
        For Each item As ListViewItem In lvAtend.Items
            item.Checked = True
        Next
    End Sub

    Private Sub btImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImprimir.Click
        Call Me.Imprimir()
    End Sub

    ' Escapa um valor para uso dentro de aspas simples no MySQL
    Private Function EscaparSql(ByVal valor As Object) As String
        If valor Is Nothing OrElse IsDBNull(valor) Then
            Return ""
        End If
        ' MySQL treats a backslash inside a quoted string as an escape, so it is doubled, and a
        ' single quote is doubled too. For example, a'b becomes a''b. Nothing and DBNull both give
        ' an empty string.
        Return Replace(Replace(CStr(valor), "\", "\\"), "'", "''")
    End Function

    Private Sub Imprimir()
        Dim rDoc As ReportDocument = New ReportDocument()
        Dim sSql As String = ""
        Dim where As String = ""
        Dim rec As New ADODB.Recordset
        Dim recDet As New ADODB.Recordset
        Dim sFiltroSelecao As String = ""
        Dim sFiltroClassificacao As String = ""

        ' The form stays disabled while the wait form is shown. Both exit paths, the early return
        ' after a load failure and the normal end, re-enable the form and close the wait form.
        Me.Enabled = False

        Dim fAguarde As frmAguarde = New frmAguarde
        fAguarde.Show(Me)
        where = ""

        ' The option buttons pick which date column is filtered. The range runs from 00:00:00 on
        ' the first day to 23:59:59 on the last day, both included.
        If (rbDataAbertura.Checked) Then
            where &= "data"
        Else
            where &= "data_conclusao"
        End If

        where &= " between '" & Format(Convert.ToDateTime(dtpDataInicial.Value.Date & " 00:00:00"), "yyyy-MM-dd 00:00:00") & "' and '" & Format(Convert.ToDateTime(dtpDataFinal.Value.Date & " 23:59:59"), "yyyy-MM-dd 23:59:59") & "'"

        'where: Filtra pelo Tipo de Atendimento

        If (lvAtend.CheckedItems.Count > 0) Then
            ' The IN filter is added only when some items are checked but not all. With none
            ' checked, or all checked, no classification filter is applied.
            If (Not lvAtend.Items.Count = lvAtend.CheckedItems.Count) Then
                where &= " AND id_class_comercial IN ("
                ' SubItems(0) is the item's own text, which is the id. Two checked ids A1 and B2
                ' produce " AND id_class_comercial IN ('A1','B2')" once the trailing comma is cut.
                For Each item As ListViewItem In lvAtend.CheckedItems
                    where &= "'" & EscaparSql(item.SubItems(0).Text) & "',"
                Next
                where = Strings.Left(where, where.Length - 1)
                where &= ")"
            End If
        End If

        ' The table is emptied so that rows from an earlier run do not end up in the summary.
        Call Modulos.classMySQL.Executar("delete from tmp_rel_os_det", True, True, 0)
        sSql = "SELECT id_class_comercial, descr_class_comercial"
        sSql &= " ,COUNT(*) AS `total` "
        sSql &= " ,SUM(CASE WHEN NOT ISNULL(data_conclusao) THEN 1 ELSE 0 END) AS `concluida`"
        sSql &= " ,SUM(CASE WHEN NOT ISNULL(data_cancelamento) THEN 1 ELSE 0 END) AS `cancelada`"
        sSql &= " FROM os where " & where
        sSql &= " GROUP BY id_class_comercial"

        Dim dTotaliza As Double = 0
        Dim dTotal As Double = 0

        dTotaliza = 0
        dTotal = 0

        If (Consultar(sSql, recDet, True, True)) Then
            If (recDet.RecordCount > 0) Then

                Do While (Not recDet.EOF)

                    ' Open equals total minus cancelled minus concluded. For example, total 10
                    ' with 3 concluded and 2 cancelled gives 5 open, which becomes 30, 20 and 50
                    ' percent below.
                    dTotaliza = recDet.Fields("total").Value - recDet.Fields("cancelada").Value - recDet.Fields("concluida").Value

                    sSql = "insert into tmp_rel_os_det set "
                    sSql &= "id_class_comercial='" & EscaparSql(recDet.Fields("id_class_comercial").Value) & "',"
                    sSql &= "descr_class_comercial='" & EscaparSql(recDet.Fields("descr_class_comercial").Value) & "',"
                    sSql &= "total = " & Modulos.classPrincipal.SetDoubleMySql(recDet.Fields("total").Value) & ","
                    sSql &= "concluida=" & Modulos.classPrincipal.SetDoubleMySql(recDet.Fields("concluida").Value) & ","
                    sSql &= "cancelada=" & Modulos.classPrincipal.SetDoubleMySql(recDet.Fields("cancelada").Value) & ","
                    sSql &= "aberta=" & Modulos.classPrincipal.SetDoubleMySql(dTotaliza) & ","
                    ' COUNT(*) for a group is at least 1, so total is never zero in these
                    ' divisions.
                    sSql &= "perc_concluida=" & Modulos.classPrincipal.SetDoubleMySql(recDet.Fields("concluida").Value / recDet.Fields("total").Value * 100) & ","
                    sSql &= "perc_cancelada=" & Modulos.classPrincipal.SetDoubleMySql(recDet.Fields("cancelada").Value / recDet.Fields("total").Value * 100) & ","
                    sSql &= "perc_aberta=" & Modulos.classPrincipal.SetDoubleMySql((dTotaliza / recDet.Fields("total").Value) * 100)

                    Call Executar(sSql, True, True, 0)

                    recDet.MoveNext()
                Loop

                ' dTotal is the grand total over all classification rows. Totals of 30 and 10 give
                ' a perc_total of 75 and 25.
                dTotal = GetValorCampoTabela("sum(total)", "tmp_rel_os_det", "", 0, True, "")

                sSql = "update tmp_rel_os_det set perc_total=(total/" & dTotal & ")*100"

                Call Executar(sSql, True, True, 0)


            End If

            recDet.Close()

        End If


        ' The detail rows carry every os column, the user name looked up in the database named by
        ' strBD_MelreLia, and zlc split into groups of 3, 2 and the remaining characters. The left
        ' join keeps orders that have no uc row.
        sSql = "SELECT os.*,(select u.nome from " & strBD_MelreLia & ".usuarios u where u.id=os.id_usuario) as nome_usuario, CONCAT(MID(uc.zlc,1,3),'.',MID(uc.zlc,4,2),'.',MID(uc.zlc,6)) AS zlc  "
        sSql &= "FROM os left join uc on(uc.id = os.id_uc) where "
        If (Consultar(sSql & where, rec, True, True)) Then
            If (rec.RecordCount > 0) Then

                Try
                    ' The report file is loaded from the rel folder under the application
                    ' directory. If it cannot be loaded, the method cleans up and returns early.
                    rDoc.Load(My.Application.Info.DirectoryPath & "\rel\RelOSReclamacao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelOSReclamacao.rpt`!", MsgBoxStyle.Critical)
                    rDoc.Dispose()
                    Me.Enabled = True
                    fAguarde.Close()
                    Exit Sub
                End Try

                rDoc.SetDataSource(rec)
                ' The landscape header subreport is addressed by name and receives the title and
                ' the selected period.
                rDoc.Subreports("cab_paisagem.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório de OS/Reclamação", "Período de " & Format(dtpDataInicial.Value, "dd/MM/yyyy") & " até " & Format(dtpDataFinal.Value, "dd/MM/yyyy"), ""))

                sSql = "select * from tmp_rel_os_det"
                If (Consultar(sSql, recDet, True, True)) Then
                    ' Subreport 0 receives the per-classification summary rows just written to
                    ' tmp_rel_os_det.
                    rDoc.Subreports(0).SetDataSource(recDet)
                End If

                Dim frm As Apoio.UI.frmRelatorio = New Apoio.UI.frmRelatorio

                frm.Text = "Relatório de OS - Reclamação"

                ' The viewer takes rDoc, so rDoc is disposed only on the paths where no report is
                ' shown.
                frm.cryRpt = (rDoc)
                frm.Show(Me)

            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                rDoc.Dispose()
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
            rDoc.Dispose()
        End If
        ' rec is closed on every path that reaches the end of the method.
        rec.Close()

        Me.Enabled = True
        fAguarde.Close()

    End Sub
End Class
