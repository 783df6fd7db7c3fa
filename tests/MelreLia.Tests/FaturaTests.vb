Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The invoices of a unit (frmAtendimentoFatura, opened from the customer service screen with the
''' protocol, the 10.07 class, the unit's zone/book/account, the consumer and the unit) and the
''' billing screens of the main menu, on rows 3000-3999 of the billing database.
''' </summary>
Public Class FaturaTests
    Implements IDisposable

    ''' <summary>
    ''' Field initializers run before the constructor body, so this holds the culture as it was
    ''' before the switch to pt-BR, and Dispose restores it. xUnit creates one instance per test and
    ''' disposes it afterwards.
    ''' </summary>
    Private ReadOnly objCultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture

    ''' <summary>The screens are written for Brazilian Portuguese (decimal comma, dotted thousands).</summary>
    Public Sub New()
        ' Under pt-BR, CDbl reads "270,75" as a number and the screens format values with a
        ' decimal comma, as the assertions expect.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("pt-BR")
    End Sub

    ''' <summary>Closes what a test left open (waiting and report windows), so the program's start ends in later tests.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' The list is copied with ToList because each Close removes the form from
        ' Application.OpenForms while the loop is running.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Close()
        Next
        Threading.Thread.CurrentThread.CurrentCulture = objCultura
    End Sub

    ''' <summary>
    ''' Built once from the billing database name as "`name`." and prefixed to every billing table
    ''' in the SQL below.
    ''' </summary>
    Private Shared ReadOnly strFat As String = "`" & classPrincipal.strBD_FatWin & "`."

    Private Shared Sub Executar(ByVal pSQL As String)
        ' A failed statement fails the test, and the SQL itself is the assertion message.
        Assert.True(classMySQL.Executar(pSQL, False, False), pSQL)
    End Sub

    ''' <summary>
    ''' Unit 3001 (billing unit 3101, consumer 3001) with two open invoices, one paid and one in
    ''' reserve; billing unit 3102 of the same consumer has one open invoice.
    ''' </summary>
    Private Shared Sub CriarFaturas()
        ' Clears first, so leftovers from an aborted run cannot break the fixed ids inserted
        ' below.
        ApagarFaturas()
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `consreg_fatwin`) VALUES (3001, 'PARTF CONSUMIDOR', '3001')")
        ' The zlc value is zone 300, book 01 and account 003001 joined into 11 digits, matching
        ' billing unit 3101, which unid_id_fatwin also names.
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `grupo`, `descricao_classe`, `tipo_fase`, `regiao`, `unid_id_fatwin`) VALUES (3001, 3001, 'PARTF UC', '30001003001', 'B', 'B1', 'M', 'U', 3101)")
        Executar("INSERT INTO " & strFat & "`unidB` (`unid_id`, `nome`, `end`) VALUES (3101, 'PARTF UC', 'RUA PARTF 1')")
        Executar("INSERT INTO " & strFat & "`consum` (`consreg`, `nome`, `cgc`) VALUES (3001, 'PARTF CONSUMIDOR', '12345678901')")
        Executar("INSERT INTO " & strFat & "`classe` (`id`, `codigo`, `descricao`) VALUES (3001, '3001', 'PARTF RESIDENCIAL')")
        ' Unit 3102 belongs to the same consumer 3001 on account 003002. That is why its invoice
        ' shows up as another unit's open invoice.
        Executar("INSERT INTO " & strFat & "`uc_faturamento` (`id`, `unid_id`, `cons_id`, `nome`, `zona`, `livro`, `conta`, `grupo`, `envio_email_fatura`, `historico`) VALUES " &
                 "(3101, 3101, 3001, 'PARTF UC', '300', '01', '003001', 'B', 'N', NULL), (3102, 3102, 3001, 'PARTF UC 2', '300', '01', '003002', 'B', 'S', NULL)")
        ' Invoices 30001 and 30002 are open, with an empty flgst and no payment date, and 30002 is
        ' due far ahead. 30003 has flgst 'P' and a payment date, 30004 has flgst 'R', and 30005 is
        ' on unit 3102. itensserv holds "code?value;" pairs; the consumption and reading columns
        ' the tests assert are read from them.
        Executar("INSERT INTO " & strFat & "`nf` (`id`, `unid_id`, `cons_id`, `zona`, `livro`, `conta`, `grupo`, `ta`, `codclas`, `numnf`, `mesano`, `mesano_ref`, `anomes_fat`, `datavenc`, `datapag`, `dataleitant`, `dataleit`, `dias`, `valortot`, `valorliq`, `flgst`, `itensserv`) VALUES " &
                 "(3001, 3101, 3001, '300', '01', '003001', 'B', '01B1011101', '3001', 30001, '01/2026', '202601', '202601', '2026-02-10', NULL, '2025-12-15', '2026-01-15', 31, 100.50, 100.50, '', '030201008?150;030201009?150;0302990039?1150;0302990040?1000;'), " &
                 "(3002, 3101, 3001, '300', '01', '003001', 'B', '01B1011101', '3001', 30002, '02/2026', '202602', '202602', '2099-03-10', NULL, '2026-01-15', '2026-02-15', 31, 80.25, 80.25, '', '030201008?120;030201009?120;0302990039?1270;0302990040?1150;'), " &
                 "(3003, 3101, 3001, '300', '01', '003001', 'B', '01B1011101', '3001', 30003, '12/2025', '202512', '202512', '2026-01-10', '2026-01-08', '2025-11-15', '2025-12-15', 30, 90.00, 90.00, 'P', '030201008?200;030201009?200;0302990039?1000;0302990040?800;'), " &
                 "(3004, 3101, 3001, '300', '01', '003001', 'B', '01B1011101', '3001', 30004, '11/2025', '202511', '202511', '2025-12-10', NULL, '2025-10-15', '2025-11-15', 31, 70.00, 70.00, 'R', '030201008?100;'), " &
                 "(3005, 3102, 3001, '300', '01', '003002', 'B', '01B1011101', '3001', 30005, '02/2026', '202602', '202602', '2026-03-10', NULL, '2026-01-15', '2026-02-15', 31, 20.00, 20.00, '', '030201008?50;')")
    End Sub

    Private Shared Sub ApagarFaturas()
        ' The deletes cover the 3000-3999 ids in both schemas. They include the service records,
        ' orders and fees the screens write during the tests.
        Executar("DELETE FROM " & strFat & "`nf` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM " & strFat & "`uc_faturamento` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM " & strFat & "`unidB` WHERE `unid_id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM " & strFat & "`consum` WHERE `consreg` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM " & strFat & "`classe` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM `uc` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM `consumidor` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM `atendimento_comercial` WHERE `protocolo` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM `os` WHERE `id` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM `os_historico` WHERE `id_atendimento` BETWEEN 3000 AND 3999")
        Executar("DELETE FROM " & strFat & "`taxas` WHERE `unid_id` BETWEEN 3000 AND 3999")
        ' The fee code row has no id in the range, so it is found by its test description.
        Executar("DELETE FROM " & strFat & "`codigos` WHERE `descri` = 'PARTF SEGUNDA VIA'")
    End Sub

    ''' <summary>The screen as the customer service screen opens it for unit 3001 (zone/book/account as it shows them).</summary>
    Private Shared Function AbrirFaturas(ByVal pDono As Form) As frmAtendimentoFatura
        ' The unit's zone/book/account is passed in its dotted display form, not as the 11-digit
        ' zlc.
        Dim oFrm As New frmAtendimentoFatura("3001", "10.07", "300.01.003001", 3001, "PARTF CONSUMIDOR", 3001, "PARTF UC")
        oFrm.Show(pDono)
        Return oFrm
    End Function

    ''' <summary>
    ''' Runs pAcao (a click that opens a modal dialog) with a timer that hands each open form to
    ''' pTela on the dialog's own loop; message boxes are closed and their text kept.
    ''' </summary>
    Private Shared Function Responder(ByVal pAcao As Action, ByVal pTela As Func(Of Form, Boolean), Optional ByVal pResposta As DialogResult = DialogResult.Yes) As String
        ' The message texts gathered during pAcao, each followed by "|".
        Dim strMensagens As String = ""
        ' A Windows Forms Timer ticks on the UI thread's message loop. A modal dialog pumps that
        ' loop, so the ticks keep firing while pAcao is blocked inside ShowDialog.
        Dim tmr As New Timer With {.Interval = 100}
        AddHandler tmr.Tick, Sub()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     ' Message boxes are recognised by their internal type name,
                                     ' and their text is read from a private field through
                                     ' reflection.
                                     If f.GetType.Name = "MessageBoxForm" Then
                                         strMensagens &= CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)) & "|"
                                         ' The button is matched by its caption with the "&"
                                         ' mnemonic removed, against the enum name, for example
                                         ' "Yes", "No" or "OK".
                                         Dim btResposta As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = pResposta.ToString)
                                         ' A box with no matching button is simply closed, which
                                         ' still unblocks the caller.
                                         If btResposta IsNot Nothing Then btResposta.PerformClick() Else f.Close()
                                     ElseIf pTela(f) Then
                                         tmr.Stop()
                                     End If
                                 Next
                             End Sub
        tmr.Start()
        ' Runs synchronously and returns only after every modal dialog it opened has closed.
        pAcao()
        tmr.Dispose()
        Return strMensagens
    End Function

    ''' <summary>The text of the last report opened (the report stand-in writes its rows as text).</summary>
    Private Shared Function UltimoRelatorio() As String
        ' The report form opened most recently, or Nothing when no report is open.
        Dim oRel As Apoio.UI.frmRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).LastOrDefault
        If oRel Is Nothing Then Return ""
        Dim strArquivo As String = IO.Path.GetTempFileName
        ' The report is exported as plain text, so assertions can match its rows, which are
        ' written as "| value |" columns.
        oRel.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        ' Closing it here makes the next call find the next report instead of this one again.
        oRel.Close()
        Return IO.File.ReadAllText(strArquivo)
    End Function

    <Fact>
    Public Sub FaturasDaUnidadeListaAbertasPagasReservaOutrasEConsumos()
        CriarFaturas()
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            Assert.Equal("02/2026|01/2026", String.Join("|", oFrm.lvFaturasAberto.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
            ' Invoice number 30002 shown with a thousands separator; the replace accepts either
            ' separator.
            Assert.Equal("30.002", oFrm.lvFaturasAberto.Items(0).SubItems(oFrm.colAbertoFatura.Index).Text.Replace(",", "."))
            Assert.Equal("2", oFrm.txtQuantFatAberto.Text)
            Assert.Equal("12/2025", oFrm.lvFaturasPagas.Items.Cast(Of ListViewItem).Single.Text)
            Assert.Equal("11/2025", oFrm.lvFaturasReserva.Items.Cast(Of ListViewItem).Single.Text)
            Assert.Equal("02/2026", oFrm.lvFaturasAbertoOutrasUC.Items.Cast(Of ListViewItem).Single.Text)
            ' Open, other units' and reserve invoices: 2 + 1 + 1 of them, 180.75 + 20 + 70 in all.
            Assert.Equal("4", oFrm.txtQuantFatAbertoOutrasReserva.Text)
            ' CDbl reads the comma-decimal total under the pt-BR culture set in the constructor.
            Assert.Equal(270.75, CDbl(oFrm.txtTotalAbertoReserva.Text))
            ' Consumption of the last months, newest first, and the chart over it.
            Assert.Equal("02/2026|01/2026|12/2025|11/2025", String.Join("|", oFrm.lvConsumos.Items.Cast(Of ListViewItem).Select(Function(i) i.Text)))
            ' Largest of the unit's four consumption values, 150, 120, 200 and 100; unit 3102's 50
            ' is not counted.
            Assert.Equal("200", oFrm.txtConsumoMaior.Text)
            ' Controls.Find searches nested children by name. The chart is used late-bound through
            ' Object, so the test needs no chart type.
            Dim objGrafico As Object = oFrm.Controls.Find("chtConsumo", True)(0)
            ' One chart point for each of the four consumption rows.
            Assert.Equal(4, objGrafico.Series(0).Points.Count)
            oFrm.Close()
            ' Opening and closing the screen leaves two service records under protocol 3001 with
            ' class 10.07.
            Assert.Equal(2, CInt(classMySQL.ExecutarParametros("SELECT COUNT(*) AS n FROM `atendimento_comercial` WHERE `protocolo` = 3001 AND `codigo_classificacao_comercial` = '10.07'").Fields("n").Value))
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub HistoricoDaUnidadeTrazAsFaturasDoPeriodoComLeiturasEConsumos()
        CriarFaturas()
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            ' The click opens the period dialog modally. pTela fills it, prints, closes it and
            ' returns True to stop the timer.
            Responder(Sub() oFrm.btHistoricoUC.PerformClick(),
                      Function(f)
                          Dim oPar = TryCast(f, FrmParametroHistoricoUC)
                          If oPar Is Nothing Then Return False
                          ' This period contains invoices 30003 and 30001 but not 30002, as the
                          ' assertions below check.
                          oPar.dtpInicial.Value = #12/1/2025#
                          oPar.dtpFinal.Value = #1/1/2026#
                          oPar.btImprimir.PerformClick()
                          ' Closing the dialog lets ShowDialog return, so the btHistoricoUC click,
                          ' and Responder with it, can finish.
                          oPar.Close()
                          Return True
                      End Function)
            Dim strRel As String = UltimoRelatorio()
            Assert.Contains("30003 | 12/2025", strRel)
            Assert.Contains("30001 | 01/2026", strRel)
            Assert.DoesNotContain("30002 |", strRel)
            ' In order: invoice 30001 with its two readings, the consumption between them of 150,
            ' and its open status.
            Assert.Matches("30001 \| 01/2026 \|.*\| 1000 \| 1150 \| 150 \|.*\| EM ABERTO", strRel)
            oFrm.Close()

            ' From the main menu the unit is typed; without it nothing is printed.
            Dim oRel As New FrmRelParametrosHistoricoUC
            oRel.Show(oDono)
            ' Only a message box is expected, so pTela never takes over a form.
            Dim strMsg As String = Responder(Sub() oRel.btImprimir.PerformClick(), Function(f) False)
            Assert.Contains("Informe a unidade", strMsg)
            ' The box takes the billing unit id; 3102 exists only in the billing schema, and its
            ' invoice is 30005.
            oRel.txtUnidade.Text = "3102"
            oRel.btImprimir.PerformClick()
            Assert.Contains("30005 | 02/2026", UltimoRelatorio())
            oRel.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub SegundaViaCobraATaxaVigenteEConcluiAOrdemDeServico()
        CriarFaturas()
        ' Group B, single phase: fee 904000006 + 1.
        Executar("INSERT INTO " & strFat & "`codigos` (`num`, `descri`, `valor`, `datanova`) VALUES ('9040000061', 'PARTF SEGUNDA VIA', '3,50', '2026-01-01')")
        ' The fee is expected to start one month after the billing month currently open.
        Dim datJanela As Date = classPrincipal.GetMesFaturamentoAberto().AddMonths(1)
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            ' Index 1 is invoice 30001, since the open list shows 30002 first.
            oFrm.lvFaturasAberto.Items(1).Checked = True
            oFrm.txtSolicitante.Text = ""
            Assert.Contains("informar o solicitante", Responder(Sub() oFrm.btSegundaVia.PerformClick(), Function(f) False))
            ' Without a requester the second copy is refused and no fee is written.
            Assert.Equal(0, CInt(classMySQL.ExecutarParametros("SELECT COUNT(*) AS n FROM " & strFat & "`taxas` WHERE `unid_id` = 3101").Fields("n").Value))

            oFrm.txtSolicitante.Text = "PARTF SOLICITANTE"
            ' Confirmations are answered Yes by Responder's default.
            Responder(Sub() oFrm.btSegundaVia.PerformClick(), Function(f) False)
            Dim rstTaxa As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & strFat & "`taxas` WHERE `unid_id` = 3101")
            Assert.Equal(1, rstTaxa.RecordCount)
            ' The stored "3,50" is read back and its comma normalised. The fee carries the
            ' account, the consumer and the reference month of invoice 30001.
            Assert.Equal("300|01|003001|3001|9040000061|3.50|01/2026", String.Join("|", {"zona", "livro", "conta", "cons_id", "codigo", "valor", "ref"}.Select(Function(c) CStr(rstTaxa.Fields(c).Value).Replace(",", "."))))
            Assert.Equal(datJanela, CDate(rstTaxa.Fields("dt_ini").Value))
            ' The same history line is appended in both the billing unit and the program unit.
            Assert.Contains("GERADA E COBRADA 2ª VIA DA FATURA 30001 - 01/2026", CStr(classMySQL.ExecutarParametros("SELECT `historico` FROM " & strFat & "`uc_faturamento` WHERE `id` = 3101").Fields("historico").Value))
            Assert.Contains("GERADA E COBRADA 2ª VIA DA FATURA 30001 - 01/2026", CStr(classMySQL.ExecutarParametros("SELECT `historico` FROM `uc` WHERE `id` = 3001").Fields("historico").Value))
            ' The second copy also closes service order 3001 of class 30.05, with a history line
            ' that starts with the dotted invoice number.
            Dim rstOS As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `status`, `historico` FROM `os` WHERE `id` = 3001 AND `id_class_comercial` = '30.05'")
            Assert.Equal("Concluída", CStr(rstOS.Fields("status").Value))
            Assert.StartsWith("GERADA 2ª VIA DA FATURA 30.001 - 01/2026", CStr(rstOS.Fields("historico").Value))
            ' A fee written with a decimal point is charged as it reads, not a hundred times over.
            Executar("UPDATE " & strFat & "`codigos` SET `valor` = '3.50' WHERE `num` = '9040000061' AND `descri` = 'PARTF SEGUNDA VIA'")
            ' A second charge is made after the value is rewritten with a decimal point. MAX = 3.5
            ' shows it was read as 3.50 and not 350.
            Responder(Sub() oFrm.btSegundaVia.PerformClick(), Function(f) False)
            Assert.Equal(3.5, CDbl(classMySQL.ExecutarParametros("SELECT MAX(`valor`) AS v FROM " & strFat & "`taxas` WHERE `unid_id` = 3101").Fields("v").Value))
            oFrm.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub PesquisaDeTaxasFiltraCompetenciaContaETaxa()
        ' Only cleanup runs here, since this test writes its own fee rows.
        ApagarFaturas()
        ' Rows 3001 and 3002 are on account 003001 within the searched period. Row 3003 is on
        ' account 003002. Row 3004 is on account 003001 but starts after the period.
        Executar("INSERT INTO " & strFat & "`taxas` (`id`, `zona`, `livro`, `conta`, `cons_id`, `unid_id`, `codigo`, `valor`, `dt_ini`, `dt_fim`, `ref`) VALUES " &
                 "(3001, '300', '01', '003001', 3001, 3101, '9040000061', 3.50, '2031-03-01', '2031-03-31', '01/2031'), " &
                 "(3002, '300', '01', '003001', 3001, 3101, '9040000041', 12.00, '2031-03-01', '2031-03-31', '03/2031'), " &
                 "(3003, '300', '01', '003002', 3001, 3102, '9040000061', 3.50, '2031-03-01', '2031-03-31', '02/2031'), " &
                 "(3004, '300', '01', '003001', 3001, 3101, '9040000061', 3.50, '2031-05-01', '2031-05-31', '04/2031')")
        Dim oFrm As New frmPesquisaTaxasFatwin
        oFrm.Show()
        Try
            oFrm.dtpInicial.Value = #3/15/2031#
            oFrm.dtpFinal.Value = #4/15/2031#
            ' The full 11-digit zone, book and account, which matches rows 3001 and 3002 only.
            oFrm.txtZonaLivroConta.Text = "30001003001"
            oFrm.btPesquisar.PerformClick()
            Assert.Equal("01/2031|03/2031", String.Join("|", oFrm.dtgResultado.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Referência").Value)))
            ' 3.50 + 12.00 shown as 15,50.
            Assert.EndsWith("total 15,50", oFrm.lblTotal.Text)

            oFrm.txtZonaLivroConta.Text = "300"
            ' A 3-digit code is refused with a message about 11 digits, answered OK.
            Assert.Contains("11 dígitos", Responder(Sub() oFrm.btPesquisar.PerformClick(), Function(f) False, DialogResult.OK))
            oFrm.txtZonaLivroConta.Text = ""
            oFrm.dtpFinal.Value = #2/15/2031#
            ' With the code empty and the end date moved before the start, the date-order message
            ' is the one shown.
            Assert.Contains("posterior", Responder(Sub() oFrm.btPesquisar.PerformClick(), Function(f) False, DialogResult.OK))
        Finally
            oFrm.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub DemonstrativoImprimeAFaturaMarcadaComSeuHistorico()
        CriarFaturas()
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            ' Only invoice 30001 is checked.
            oFrm.lvFaturasAberto.Items(1).Checked = True
            ' Printing raises no message box.
            Assert.Equal("", Responder(Sub() oFrm.btDemonstrativo.PerformClick(), Function(f) False))
            Dim strRel As String = UltimoRelatorio()
            Assert.Contains("Relatório: FaturaSelritraGrupoBvelha", strRel)
            ' One checked invoice gives exactly one statement.
            Assert.Equal(1, Text.RegularExpressions.Regex.Matches(strRel, "DEMONSTRATIVO DA FATURA").Count)
            Assert.Contains("| 30001 | 01/2026 |", strRel)
            ' The history of the bill: its month and the ones before it, newest first.
            Assert.Matches("\| 150 \| 100,5 \| 01/2026 \|.*\| 200 \| 90 \| 12/2025 \|", strRel)
            oFrm.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub CodigoDeBarrasImprimeUmaLinhaPorFaturaMarcadaDaConta()
        CriarFaturas()
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            oFrm.lvFaturasAberto.Items(0).Checked = True
            oFrm.lvFaturasAberto.Items(1).Checked = True
            ' Two invoices are checked, and the print raises no message.
            Assert.Equal("", Responder(Sub() oFrm.btCodBarras.PerformClick(), Function(f) False))
            Dim strRel As String = UltimoRelatorio()
            Assert.Contains("Relatório: FaturaBarras", strRel)
            ' The line for 30002 carries the account, the unit name, its address and the value
            ' 80,25.
            Assert.Matches("\| 30002 \| 02/2026 \|.*\| 300 \| 01 \| 003001 \|.*\| PARTF UC \| RUA PARTF 1 \|.*\| 80,25 \|", strRel)
            Assert.Matches("\| 30001 \| 01/2026 \|.*\| 100,5 \|", strRel)
            ' The address appears once per checked invoice, so the report has exactly two lines.
            Assert.Equal(2, Text.RegularExpressions.Regex.Matches(strRel, "RUA PARTF 1").Count)
            oFrm.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub ConverterLigaAsUnidadesEOsConsumidoresAoFaturamentoPelaConta()
        CriarFaturas()
        ' Consumer 3002 starts with no billing consumer linked.
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `consreg_fatwin`) VALUES (3002, 'PARTF CONSUMIDOR 2', NULL)")
        ' Unit 3002's zlc, written with dashes, names account 003002, which billing unit 3102
        ' holds. No billing unit has account 003999, so unit 3003 has nothing to match. A
        ' unid_id_fatwin of 0 marks a unit not yet linked.
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `grupo`, `unid_id_fatwin`) VALUES (3002, 3002, 'PARTF UC 2', '300-01-003002', 'B', 0), (3003, 3002, 'PARTF UC 3', '30001003999', 'B', 0)")
        Dim oFrm As New frmConverteFatwin
        oFrm.Show()
        Try
            oFrm.btConverter.PerformClick()
            ' The result grid lists unit 3002 among the converted ones.
            Assert.Contains(3002, oFrm.dtgResultado.Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(r.Cells("Unidade").Value)))
            Dim rstUc As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `uc`.`id`, `unid_id_fatwin`, `consreg_fatwin` FROM `uc` JOIN `consumidor` ON `consumidor`.`id` = `uc`.`id_consumidor` WHERE `uc`.`id` IN (3002, 3003) ORDER BY `uc`.`id`")
            ' Unit 3002 gets billing unit 3102, and its consumer takes that unit's billing
            ' consumer, 3001.
            Assert.Equal("3102|3001", rstUc.Fields("unid_id_fatwin").Value & "|" & rstUc.Fields("consreg_fatwin").Value)
            rstUc.MoveNext()
            ' Unit 3003 finds no account, so it stays at 0.
            Assert.Equal(0, CInt(rstUc.Fields("unid_id_fatwin").Value))
        Finally
            oFrm.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub ExtratoDoUltimoAnoTrazAsFaturasDaUnidadePorSituacao()
        CriarFaturas()
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            ' The confirmation mentions the full statement. Answering No still prints the
            ' statement.
            Assert.Contains("extrato completo", Responder(Sub() oFrm.btExtrato.PerformClick(), Function(f) False, DialogResult.No))
            Dim strRel As String = UltimoRelatorio()
            Assert.Contains("Relatório: ExtratoUC", strRel)
            ' The sub-reports come in the order open, paid, reserve, each with its own months.
            Assert.Matches("Relatório: FaturasAberto\r\n.*\r\n.*\| 02/2026 \|.*\r\n.*\| 01/2026 \|.*\r\n *Relatório: FaturasPagas\r\n.*\r\n.*\| 12/2025 \|.*\r\n *Relatório: FaturasReservaJudice\r\n.*\r\n.*\| 11/2025 \|", strRel)
            ' Unit 3102's invoice is left out of this unit's statement.
            Assert.DoesNotContain("30005", strRel)
            oFrm.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub SituacaoDaUnidadeVaiAoFaturamentoComALeituraEOMedidorRetirado()
        CriarFaturas()
        Try
            ' Gives the billing unit a meter number and id, so the call can be seen clearing them.
            Executar("UPDATE " & strFat & "`uc_faturamento` SET `num` = 'M3101', `idmedidor` = 3101 WHERE `id` = 3101")
            ' The call writes the situacao, cut date and last reading, and clears the meter number
            ' and id, as the next assertion shows.
            modFatwin.FW_AtualizaSituacaoUnidade(3001, "D", #3/5/2026#, "OS", "S", 1234.5)
            Dim rstUc As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM " & strFat & "`uc_faturamento` WHERE `id` = 3101")
            ' The reading is printed with InvariantCulture so it shows a decimal point despite the
            ' pt-BR culture.
            Assert.Equal("D|2026-03-05|1234.5||0", rstUc.Fields("situacao").Value & "|" & Format(rstUc.Fields("data_desligamento").Value, "yyyy-MM-dd") & "|" &
                         CDbl(rstUc.Fields("ultleit_desligamento").Value).ToString(Globalization.CultureInfo.InvariantCulture) & "|" & rstUc.Fields("num").Value & "|" & rstUc.Fields("idmedidor").Value)

            ' Reconnected: the cut date is cleared; the other unit of the account is untouched.
            modFatwin.FW_AtualizaSituacaoUnidade(3001, "L", #3/9/2026#)
            rstUc = classMySQL.ExecutarParametros("SELECT `id`, `situacao`, `data_religacao`, `data_corte` FROM " & strFat & "`uc_faturamento` WHERE `id` IN (3101, 3102) ORDER BY `id`")
            Assert.Equal("L|2026-03-09|True", rstUc.Fields("situacao").Value & "|" & Format(rstUc.Fields("data_religacao").Value, "yyyy-MM-dd") & "|" & IsDBNull(rstUc.Fields("data_corte").Value))
            rstUc.MoveNext()
            ' Unit 3102 on the same account keeps its null situacao.
            Assert.True(IsDBNull(rstUc.Fields("situacao").Value))
        Finally
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub DemonstrativoDoGrupoATrazOsItensEOHistoricoDaFatura()
        CriarFaturas()
        ' A group A unit of the same consumer, linked to billing unit 3104.
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `grupo`, `tipo_fase`, `unid_id_fatwin`) VALUES (3004, 3001, 'PARTF UC A', '30001003004', 'A', 'T', 3104)")
        Executar("INSERT INTO " & strFat & "`uc_faturamento` (`id`, `unid_id`, `cons_id`, `nome`, `zona`, `livro`, `conta`, `grupo`) VALUES (3104, 3104, 3001, 'PARTF UC A', '300', '01', '003004', 'A')")
        ' Invoice 30010 is open and 30011 is paid; their item lists feed the history and item
        ' sub-reports.
        Executar("INSERT INTO " & strFat & "`nf` (`id`, `unid_id`, `cons_id`, `zona`, `livro`, `conta`, `grupo`, `ta`, `codclas`, `numnf`, `mesano`, `mesano_ref`, `anomes_fat`, `datavenc`, `dataleit`, `dias`, `valortot`, `valorliq`, `flgst`, `itensserv`) VALUES " &
                 "(3010, 3104, 3001, '300', '01', '003004', 'A', '01AS1011', '3001', 30010, '01/2026', '202601', '202601', '2026-02-10', '2026-01-15', 31, 1800, 1800, '', '0302010010?5000;0302010021?80;0302020008?1500.5;9040000061?3.5;'), " &
                 "(3011, 3104, 3001, '300', '01', '003004', 'A', '01AS1011', '3001', 30011, '12/2025', '202512', '202512', '2026-01-10', '2025-12-15', 30, 1700, 1700, 'P', '0302010010?4800;0302010021?78;')")
        ' Rows for these invoice numbers are cleared before and after the test, so earlier runs
        ' add no items to the print.
        Executar("DELETE FROM " & strFat & "`temp_item_fatura` WHERE `numnf` BETWEEN 30000 AND 39999")
        Dim intEmpresa As Integer = classPrincipal.intIdEmpresa
        ' The company id is switched for this test, and the report chosen follows it. Finally
        ' restores the saved value.
        classPrincipal.intIdEmpresa = 201
        Dim oDono As New Form
        oDono.Show()
        Try
            ' Opened for unit 3004, whose dotted account is 300.01.003004.
            Dim oFrm As New frmAtendimentoFatura("3001", "10.07", "300.01.003004", 3001, "PARTF CONSUMIDOR", 3004, "PARTF UC A")
            oFrm.Show(oDono)
            oFrm.lvFaturasAberto.Items(0).Checked = True
            Assert.Equal("", Responder(Sub() oFrm.btDemonstrativo.PerformClick(), Function(f) False))
            Dim strRel As String = UltimoRelatorio()
            Assert.Contains("Relatório: FaturaNORSAVELGrupoAHoro", strRel)
            Assert.Matches("\| 30010 \|.*\| 300 \| 01 \| 003004 \|.*\| 1800 \|.*\| DEMONSTRATIVO DA FATURA \|", strRel)
            ' Its history, newest first, and the items it prints (the fee among them).
            Assert.Matches("Relatório: repHistorico\r\n.*\r\n.*\| 01/2026 \| 5000 \| 0 \| 80 \|.*\r\n.*\| 12/2025 \| 4800 \|", strRel)
            ' The item value is printed with a decimal comma; the fee item follows it.
            Assert.Matches("Relatório: repItem\r\n.*\r\n.*\| 0302020008 \|.*\| 1500,5 \|.*\r\n.*\| 9040000061 \|", strRel)
            ' With a transaction number (NSU), all its ten digits head the message, a line break after them.
            Executar("UPDATE " & strFat & "`nf` SET `nsu` = '1234567890' WHERE `id` = 3010")
            ' Printed again so the report picks up the NSU written just before.
            Responder(Sub() oFrm.btDemonstrativo.PerformClick(), Function(f) False)
            Assert.Contains("NSU: 1234567890" & vbNewLine & "DEMONSTRATIVO DA FATURA", UltimoRelatorio())
            ' Consumption measured and billed, in and out of peak: the off-peak billed is its own item, in both print modules.
            Executar("UPDATE " & strFat & "`nf` SET `itensserv` = CONCAT(`itensserv`, '0302010009?12000;0302010011?7000;') WHERE `id` = 3010")
            Responder(Sub() oFrm.btDemonstrativo.PerformClick(), Function(f) False)
            ' The four consumption values, 5000, 7000, 12000 and 7000, are taken from items of the
            ' updated invoice.
            Assert.Contains("| 5000 | 7000 | 12000 | 7000 |", UltimoRelatorio())
            ' The print module is called directly with the same invoice and reference, and it
            ' prints the same four values.
            modImpressaoFatD.ImprimirFaturaGrupoA(2, "30010", "01/2026", "AS", oDono)
            Assert.Contains("| 5000 | 7000 | 12000 | 7000 |", UltimoRelatorio())
            oFrm.Close()
        Finally
            ' Restored before cleanup, so later tests see the original company.
            classPrincipal.intIdEmpresa = intEmpresa
            oDono.Close()
            Executar("DELETE FROM " & strFat & "`temp_item_fatura` WHERE `numnf` BETWEEN 30000 AND 39999")
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub PesquisarDeNovoRefazOsTotaisSemRepetirAsRefaturadas()
        CriarFaturas()
        ' This flag makes paid invoice 30003 appear in the refatured list.
        Executar("UPDATE " & strFat & "`nf` SET `flgmedfat` = 'S' WHERE `id` = 3003")
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As frmAtendimentoFatura = AbrirFaturas(oDono)
            Assert.Equal(1, oFrm.lvRefaturadas.Items.Count)
            ' Invoice 30002 is paid meanwhile: the totals of the new search leave it out.
            Executar("UPDATE " & strFat & "`nf` SET `flgst` = 'P', `datapag` = '2026-03-01' WHERE `id` = 3002")
            ' The consumption tab is brought to the front before the search click.
            CType(oFrm.tabUltimosConsumos.Parent, TabControl).SelectedTab = oFrm.tabUltimosConsumos
            oFrm.btPesquisar.PerformClick()
            ' Searching again still lists one refatured invoice, not two.
            Assert.Equal(1, oFrm.lvRefaturadas.Items.Count)
            ' Only 30001 remains open after 30002 is marked paid.
            Assert.Equal("100,50", oFrm.txtTotalAberto.Text)
            ' One open invoice, one on the other unit and one in reserve make 3. The total is
            ' 100.50 + 20 + 70 = 190.50.
            Assert.Equal("3", oFrm.txtQuantFatAbertoOutrasReserva.Text)
            Assert.Equal("190,50", oFrm.txtTotalAbertoReserva.Text)
            oFrm.Close()
        Finally
            oDono.Close()
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub ConsumosDaUnidadeA4TrazemOConsumoDaTarifaConvencional()
        CriarFaturas()
        ' This id lies outside 3000-3999, which ApagarFaturas does not cover, so Finally deletes
        ' it explicitly.
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `grupo`, `tipo_fase`, `unid_id_fatwin`) VALUES (37101, 3001, 'PARTF UC A4', '30001037101', 'A', 'T', 37101)")
        Executar("INSERT INTO " & strFat & "`nf` (`id`, `unid_id`, `cons_id`, `zona`, `livro`, `conta`, `grupo`, `ta`, `numnf`, `mesano`, `mesano_ref`, `anomes_fat`, `datavenc`, `dataleit`, `dias`, `valortot`, `valorliq`, `flgst`, `itensserv`) VALUES " &
                 "(37101, 37101, 3001, '300', '01', '037101', 'A', '01A41011', 37101, '01/2026', '202601', '202601', '2026-02-10', '2026-01-15', 31, 900, 900, '', '0302010009?4200;0302010010?9999;0302010017?60;0302010021?88;')")
        Dim oDono As New Form
        oDono.Show()
        Try
            Dim oFrm As New frmAtendimentoFatura("3001", "10.07", "300.01.037101", 3001, "PARTF CONSUMIDOR", 37101, "PARTF UC A4")
            oFrm.Show(oDono)
            Dim oConsumo As ListViewItem = oFrm.lvConsumos.Items.Cast(Of ListViewItem).Single
            ' The consumption column shows 4200, the value of item 0302010009, rather than the
            ' 9999 of item 0302010010.
            Assert.Equal("01/2026|4200|0|60", String.Join("|", {0, 1, 2, 3}.Select(Function(i) oConsumo.SubItems(i).Text)))
            oFrm.Close()
        Finally
            oDono.Close()
            ' These ids are outside the cleanup range, so they are deleted one by one.
            Executar("DELETE FROM " & strFat & "`nf` WHERE `id` = 37101")
            Executar("DELETE FROM `uc` WHERE `id` = 37101")
            ApagarFaturas()
        End Try
    End Sub

    <Fact>
    Public Sub TaxaDaVistoriaConcluidaVaiAoFaturamentoPelaFaseDaUnidade()
        CriarFaturas()
        ' A unit registered from the screens: its phase is stored in full.
        Executar("UPDATE `uc` SET `tipo_fase` = 'Monofásico' WHERE `id` = 3001")
        ' A service order on unit 3001 with class 30.01.01; CobraServico reads it by id and
        ' sub-id.
        Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`) VALUES (37101, 1, 3001, '30.01.01')")
        ' The fee value uses a decimal comma and is read back as 25.
        Executar("INSERT INTO " & strFat & "`codigos` (`num`, `descri`, `valor`, `datanova`) VALUES ('9040000011', 'PARTF VISTORIA', '25,00', '2026-01-01')")
        Try
            ' The fee goes to billing unit 3101, the one linked to unit 3001. The code chosen for
            ' the full phase name is 9040000011.
            modImpressaoFatwin.CobraServico("37101", "1")
            Dim rstTaxa As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `codigo`, `valor` FROM " & strFat & "`taxas` WHERE `unid_id` = 3101")
            Assert.Equal("9040000011|25", rstTaxa.Fields("codigo").Value & "|" & CDbl(rstTaxa.Fields("valor").Value))
        Finally
            ' The order and fee code fall outside ApagarFaturas' filters, so they are removed
            ' explicitly.
            Executar("DELETE FROM `os` WHERE `id` = 37101")
            Executar("DELETE FROM " & strFat & "`codigos` WHERE `num` = '9040000011' AND `descri` = 'PARTF VISTORIA'")
            ApagarFaturas()
        End Try
    End Sub

End Class
