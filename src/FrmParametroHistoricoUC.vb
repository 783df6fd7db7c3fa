Imports Modulos

''' <summary>
''' Histórico de consumo de uma unidade do faturamento: as faturas do período, com as leituras e os
''' consumos de cada uma (itens da fatura), no DataSet dst_list_compl_historico_uc, em relatório.
''' </summary>
Public Class FrmParametroHistoricoUC

    ''' <summary>
    ''' The caller passes the unit number; FrmRelParametrosHistoricoUC passes 0 and then clears the
    ''' box so the user types it.
    ''' </summary>
    Public Sub New(ByVal pIdUnidade As Integer)
        InitializeComponent()
        txtUnidade.Text = pIdUnidade
        dtpFinal.Value = classPrincipal.GetDataHoraMySQL()
        ' The start date is twelve months before the final date. Because the query compares
        ' inclusive yyyyMM months, the default range covers 13 reference months: the final month
        ' plus the twelve before it.
        dtpInicial.Value = dtpFinal.Value.AddMonths(-12)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Val returns 0 for empty or non-numeric text, so blank input and letters both land here.
        If Val(txtUnidade.Text) <= 0 Then
            MsgBox("Informe a unidade consumidora.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
            txtUnidade.Focus()
        ElseIf Format(dtpInicial.Value, "yyyyMM") > Format(dtpFinal.Value, "yyyyMM") Then
            MsgBox("O mês/ano inicial é posterior ao final.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        Else
            ' Val keeps only the leading digits, so text like "12x" queries unit 12.
            Dim dstHistorico As dst_list_compl_historico_uc = CarregarHistorico(CLng(Val(txtUnidade.Text)), dtpInicial.Value, dtpFinal.Value)
            ' An empty period stops here, so no report file is loaded.
            If dstHistorico.dtb_list_compl_historico_uc.Rows.Count = 0 Then
                MsgBox("Nenhuma fatura da unidade no período.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
                Exit Sub
            End If
            Dim rptHistorico As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The .rpt file is read from the rel folder under the application directory. Load is
            ' not inside a Try here, so a failure propagates out of the click handler.
            rptHistorico.Load(My.Application.Info.DirectoryPath & "\rel\RelHistoricoConsumoUC.rpt")
            rptHistorico.SetDataSource(dstHistorico)
            Dim FormRelatorio As New Apoio.UI.frmRelatorio
            FormRelatorio.Text = "Histórico de Consumo - Unidade " & txtUnidade.Text
            FormRelatorio.cryRpt = rptHistorico
            ' The report window opens non-modal and is owned by this form's owner, not by this
            ' form.
            FormRelatorio.Show(Me.Owner)
        End If
    End Sub

    ''' <summary>As faturas da unidade de pInicio a pFim (meses de referência), da mais antiga à mais nova.</summary>
    Friend Shared Function CarregarHistorico(ByVal pIdUnidade As Long, ByVal pInicio As Date, ByVal pFim As Date) As dst_list_compl_historico_uc
        ' This prefix qualifies every table and SQL function in the query with the faturamento
        ' database name, in backquotes.
        Dim f As String = "`" & classPrincipal.strBD_FatWin & "`."
        Dim strItens As String = ""
        ' Each pair is a column alias and an item code. Each alias becomes one SELECT column,
        ' filled by buscavaloritem over nf.itensserv.
        For Each strItem As String() In {({"leitura_anterior_ponta", "0302990061"}), ({"leitura_atual_ponta", "0302990062"}), ({"consumo_ponta", "0302010190"}),
                                         ({"leitura_anterior_intermediario", "0302990063"}), ({"leitura_atual_intermediario", "0302990064"}), ({"consumo_intermediario", "0302010290"}),
                                         ({"leitura_anterior", "0302990040"}), ({"leitura_atual", "0302990039"}), ({"consumo", "030201008"}),
                                         ({"leitura_anterior_incentivado", "0302990052"}), ({"leitura_atual_incentivado", "0302990051"}), ({"consumo_incentivado", "0302990053"})}
            ' Every piece ends with ", ", so the list joins straight onto nf.valortot in the
            ' SELECT.
            strItens &= f & "buscavaloritem(nf.itensserv, '" & strItem(1) & "') AS `" & strItem(0) & "`, "
        Next
        ' Month-first mesano is rebuilt as year-first text (last four characters, then first two),
        ' so it compares and sorts like the yyyyMM parameters. The three ? placeholders bind in
        ' order: unit, start, end. The LEFT JOINs keep faturas that have no unit or class row,
        ' with nome or descricao null.
        Dim rstFaturas As ADODB.Recordset = classMySQL.ExecutarParametros(
            "SELECT nf.numnf, nf.mesano, nf.anomes_fat, nf.zona, nf.livro, nf.conta, nf.cons_id, nf.unid_id, u.nome, nf.dataleit, nf.dias, nf.grupo AS tipo, " & strItens &
            "nf.valortot, nf.datavenc, nf.datapag, nf.flgst, CASE IFNULL(nf.flgst, '') WHEN '' THEN 'EM ABERTO' WHEN 'P' THEN 'PAGA' WHEN 'C' THEN 'CANCELADA' ELSE 'RESERVA' END AS status, " &
            "nf.banident, " & f & "buscarefitem(nf.itensserv, '90410000') AS ocorrencia, c.descricao " &
            "FROM " & f & "`nf` nf LEFT JOIN " & f & "`uc_faturamento` u ON u.id = nf.unid_id LEFT JOIN " & f & "`classe` c ON c.codigo = nf.codclas " &
            "WHERE nf.unid_id = ? AND CONCAT(RIGHT(nf.mesano, 4), LEFT(nf.mesano, 2)) BETWEEN ? AND ? ORDER BY CONCAT(RIGHT(nf.mesano, 4), LEFT(nf.mesano, 2)), nf.numnf",
            pIdUnidade, Format(pInicio, "yyyyMM"), Format(pFim, "yyyyMM"))
        Dim dstHistorico As New dst_list_compl_historico_uc
        Dim dtbHistorico As dst_list_compl_historico_uc.dtb_list_compl_historico_ucDataTable = dstHistorico.dtb_list_compl_historico_uc
        Do While Not rstFaturas.EOF
            Dim drLinha As DataRow = dtbHistorico.NewRow
            ' Only the DataTable's columns are copied, each looked up by name in the recordset.
            ' Every DataTable column must therefore be a column of the SELECT, while extra SELECT
            ' columns are ignored.
            For Each dcColuna As DataColumn In dtbHistorico.Columns
                ' Null fields are skipped, leaving the new row's default value in that column.
                If Not IsDBNull(rstFaturas.Fields(dcColuna.ColumnName).Value) Then drLinha(dcColuna) = rstFaturas.Fields(dcColuna.ColumnName).Value
            Next
            dtbHistorico.Rows.Add(drLinha)
            rstFaturas.MoveNext()
        Loop
        ' The DataSet may be empty; btImprimir_Click checks for that.
        Return dstHistorico
    End Function

End Class
