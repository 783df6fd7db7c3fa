Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The reports and searches of the main menu, opened from their menu items as a user does. Rows use
''' ids, codes and names in 11xxx and 373xx (this file's ranges) and are deleted by the tests.
''' </summary>
Public Class RelatoriosTests

    ''' <summary>
    ''' Quoted schema name plus a dot, put in front of a table name so the same connection can reach
    ''' the billing tables in that other schema; strMedicao does the same for the metering schema.
    ''' </summary>
    Private Shared ReadOnly strFatWin As String = "`" & classPrincipal.strBD_FatWin & "`."
    Private Shared ReadOnly strMedicao As String = "`" & classPrincipal.strBD_Medicao & "`."

    ''' <summary>
    ''' Removes every row the tests create, matched by the id ranges 11000–11999 and 37300–37399,
    ''' codes ending in those ranges, meter numbers starting with MED11 and zona 110. It runs before
    ''' seeding and again in ComPrincipal's Finally, so rows from a run that stopped halfway cannot
    ''' collide with the fixed ids of the next inserts.
    ''' </summary>
    Private Shared Sub Limpar()
        ' The subquery also catches protocol rows tied to orders the program itself creates for
        ' the test units, whose ids fall outside the range. It must run before the os delete
        ' below, or those order ids could no longer be found.
        classMySQL.Executar("DELETE FROM `atendimento_comercial` WHERE `protocolo` IN (SELECT `id` FROM `os` WHERE `id_uc` BETWEEN 11000 AND 11999) OR `protocolo` BETWEEN 11000 AND 11999")
        ' Matching by id_uc removes orders generated by the program for a test unit, such as the
        ' branch-removal order created for unit 11002, whatever id they got.
        classMySQL.Executar("DELETE FROM `os` WHERE `id_uc` BETWEEN 11000 AND 11999 OR `id` BETWEEN 11000 AND 11999")
        classMySQL.Executar("DELETE FROM `os_conclusao` WHERE `id` BETWEEN 11000 AND 11999 OR `id` BETWEEN 37300 AND 37399")
        classMySQL.Executar("DELETE FROM `ouvidoria` WHERE `id` BETWEEN 37300 AND 37399")
        ' Each underscore in LIKE matches exactly one character, so '%.11___' catches '20.11001'
        ' and '30.01.11001', and '%.373__' catches '20.37301' and '60.37302'.
        classMySQL.Executar("DELETE FROM `classificacao_comercial` WHERE `id` LIKE '%.11___' OR `id` LIKE '%.373__'")
        classMySQL.Executar("DELETE FROM `uc_auditoria` WHERE `id` BETWEEN 11000 AND 11999")
        classMySQL.Executar("DELETE FROM `uc` WHERE `id` BETWEEN 11000 AND 11999")
        classMySQL.Executar("DELETE FROM `consumidor` WHERE `id` BETWEEN 11000 AND 11999")
        classMySQL.Executar("DELETE FROM `rel_medidores` WHERE `id` BETWEEN 11000 AND 11999")
        classMySQL.Executar("DELETE FROM `banco` WHERE `id` BETWEEN 11000 AND 11999")
        ' Meters live in the metering schema and are identified by number; 'MED11___' matches
        ' 'MED11001'.
        classMySQL.Executar("DELETE FROM " & strMedicao & "`medidor` WHERE `numero` LIKE 'MED11___'")
        ' Every billing row the tests insert uses zona '110', which is also the first part of each
        ' test unit's zlc.
        classMySQL.Executar("DELETE FROM " & strFatWin & "`concorte` WHERE `zona` = '110'")
        classMySQL.Executar("DELETE FROM " & strFatWin & "`nf` WHERE `zona` = '110'")
    End Sub

    ''' <summary>Units 11001 (cut), 11002 (off, with a branch) and 11003 (on), holders 11001 (member) and 11002.</summary>
    Private Shared Sub Cadastros()
        ' Cleans first, so the fixed ids below never meet a duplicate key left behind by an
        ' earlier run.
        Limpar()
        ' Holder 11001 has associado 1 and holder 11002 has associado 0; each matricula and
        ' cpf_cnpj equals the id, which lets the searches find the holders by matricula.
        classMySQL.Executar("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `matricula`, `associado`) VALUES (11001, 'Socio 11001', '11001', 11001, 1), (11002, 'Ex socio 11002', '11002', 11002, 0)")
        ' Each zlc splits as zona 110, livro 11 and conta 011001 (for unit 11001), matching the
        ' billing rows and the '110.11.011001' form the reports print. Units 11001 and 11002 share
        ' rota 1101, unit 11003 is on 1102, and only unit 11002 has a branch id and a
        ' disconnection date.
        classMySQL.Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `rota`, `situacao`, `id_ramal`, `data_desligamento`, `regiao`) VALUES " &
                            "(11001, 11001, 'UC 11001', '11011011001', '1101', 'L', 0, NULL, 'U'), (11002, 11002, 'UC 11002', '11011011002', '1101', 'D', 11002, '2001-01-01', 'U'), " &
                            "(11003, 11002, 'UC 11003', '11011011003', '1102', 'L', 0, NULL, 'U')")
    End Sub

    ''' <summary>When the test runner runs a shadow copy of the program, the report definitions go beside it.</summary>
    Private Shared Sub Relatorios()
        ' The source is the folder of the assembly's original location from CodeBase. The
        ' destination is where the program looks for its report files. Comparing full paths skips
        ' the copy when both are the same folder, and Copy overwrites so a rerun replaces older
        ' files.
        Dim strOrigem As String = IO.Path.Combine(IO.Path.GetDirectoryName(New Uri(GetType(frmPrincipal).Assembly.CodeBase).LocalPath), "rel")
        Dim strDestino As String = IO.Path.Combine(Global.MelreLia.My.Application.Info.DirectoryPath, "rel")
        If IO.Path.GetFullPath(strOrigem) = IO.Path.GetFullPath(strDestino) Then Exit Sub
        IO.Directory.CreateDirectory(strDestino)
        For Each strArquivo As String In IO.Directory.GetFiles(strOrigem)
            IO.File.Copy(strArquivo, IO.Path.Combine(strDestino, IO.Path.GetFileName(strArquivo)), True)
        Next
    End Sub

    ''' <summary>The text of the last report window, which must carry pTitulo; the window is closed.</summary>
    Private Shared Function Relatorio(ByVal pTitulo As String) As String
        ' Last picks the most recently opened report window and throws when none is open, so
        ' calling this after a print that should have failed makes the test fail.
        Dim oRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last
        Assert.Equal(pTitulo, oRelatorio.Text)
        ' GetTempFileName creates an empty file that the export overwrites with the report as
        ' plain text. The assertions then search that text, for example "11001 | Banco 11001 |
        ' 110" for the bank row.
        Dim strArquivo As String = IO.Path.GetTempFileName
        oRelatorio.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        ' Closing the window before returning means a later call or a count of open windows never
        ' sees this report again.
        oRelatorio.Close()
        Dim strTexto As String = IO.File.ReadAllText(strArquivo)
        IO.File.Delete(strArquivo)
        Return strTexto
    End Function

    ''' <summary>
    ''' Report windows open now minus pAntes. Every window that gets read is closed by Relatorio, so
    ''' calling this with 0 right after a print checks that the print opened no window.
    ''' </summary>
    Private Shared Function Relatorios(ByVal pAntes As Integer) As Integer
        Return Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Count - pAntes
    End Function

    ''' <summary>
    ''' Copies the report files, builds the main window and runs the test body inside
    ''' CadastroTests.ComDialogos. The Finally block removes the rows and disposes the window even
    ''' when an assertion throws.
    ''' </summary>
    Private Shared Sub ComPrincipal(ByVal pAcao As Action(Of frmPrincipal))
        Relatorios()
        Dim oPrincipal As New frmPrincipal
        Try
            CadastroTests.ComDialogos(Sub() pAcao(oPrincipal))
        Finally
            Limpar()
            oPrincipal.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Bank report, then the unit report filtered by route: with route 1101 it lists units 11002
    ''' and 11001 but not 11003.
    ''' </summary>
    <Fact>
    Public Sub BancosEUnidadesSaemNosRelatoriosComOsFiltrosEscolhidos()
        Cadastros()
        ' Bank with id, description and code all inside the test range, so the text row can be
        ' matched exactly.
        classMySQL.Executar("INSERT INTO `banco` (`id`, `descricao`, `codigo_febraban`) VALUES (11001, 'Banco 11001', '110')")
        ComPrincipal(Sub(oPrincipal)
                         Dim oBancos = CadastroTests.Abrir(Of frmRelatorioBanco)(oPrincipal, oPrincipal.BancosToolStripMenuItem)
                         oBancos.btImprimir.PerformClick()
                         Assert.Contains("11001 | Banco 11001 | 110", Relatorio("Relatório de Bancos"))
                         oBancos.Close()

                         Dim oUnidades = CadastroTests.Abrir(Of frmRelatorioUnidadeConsumidora)(oPrincipal, oPrincipal.UnidadeConsumidoraToolStripMenuItem1)
                         ' No unit 11999 is seeded, so the name box is expected to show the
                         ' not-specified text.
                         oUnidades.LocalizarUC(11999)
                         Assert.Equal("<Não especificado>", oUnidades.txtNomeUC.Text)
                         ' Route 1101 holds units 11001 and 11002; unit 11003 is on 1102, which is
                         ' why it must be missing from the printed text.
                         oUnidades.cbxRota.SelectedItem = "1101"
                         oUnidades.cbxClassificacao.SelectedIndex = 1
                         oUnidades.btImprimir.PerformClick()
                         Dim strTexto As String = Relatorio("Relatório de Unidades Consumidoras")
                         ' Unit 11002 must come before unit 11001 in the text, and unit 11001 must
                         ' be present at all.
                         Assert.True(strTexto.IndexOf("UC 11002") < strTexto.IndexOf("UC 11001") And strTexto.Contains("UC 11001"))
                         Assert.DoesNotContain("UC 11003", strTexto)
                         ' Unit 11003 is chosen while the route filter is still 1101, and the
                         ' print is expected to open no window.
                         oUnidades.LocalizarUC(11003)
                         oUnidades.btImprimir.PerformClick()
                         Assert.Equal(0, Relatorios(0))
                         oUnidades.Close()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Orders of March 2001 grouped by classification, with one class unchecked, then a year with
    ''' no orders, then the meter report of the same month.
    ''' </summary>
    <Fact>
    Public Sub OrdensDoPeriodoEMedidoresSaemComOResumoPorClassificacao()
        Cadastros()
        classMySQL.Executar("INSERT INTO `classificacao_comercial` (`id`, `descricao`) VALUES ('20.11001', 'Recl 11001'), ('20.11002', 'Recl 11002'), ('20.37301', 'Recl 37301')")
        ' Order 11001 is concluded, 11002 is open, 11003 is cancelled and belongs to the class
        ' that gets unchecked, and 37301 starts exactly at 00:00 on the first day of the period.
        classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `data`, `data_conclusao`, `data_cancelamento`) VALUES " &
                            "(11001, 1, 11001, '20.11001', 'Recl 11001', '2001-03-05 10:00:00', '2001-03-06 10:00:00', NULL), (11002, 1, 11003, '20.11001', 'Recl 11001', '2001-03-07 10:00:00', NULL, NULL), " &
                            "(11003, 1, 11002, '20.11002', 'Recl 11002', '2001-03-08 10:00:00', NULL, '2001-03-09 10:00:00'), (37301, 1, 11001, '20.37301', 'Recl 37301', '2001-03-01 00:00:00', NULL, NULL)")
        classMySQL.Executar("INSERT INTO " & strMedicao & "`medidor` (`numero`, `id_almox`) VALUES ('MED11001', 11001)")
        ' Meter ids are assigned in the metering schema, so INSERT…SELECT reads the id of the
        ' meter just inserted by its number. Its quantity of 1 is the total expected in the
        ' report.
        classMySQL.Executar("INSERT INTO `rel_medidores` (`id`, `id_sub`, `id_medidor`, `id_uc`, `quantidade`, `data`) SELECT 11001, 1, `id`, 0, 1, '2001-03-05 11:00:00' FROM " & strMedicao & "`medidor` WHERE `numero` = 'MED11001'")
        ComPrincipal(Sub(oPrincipal)
                         Dim oOS = CadastroTests.Abrir(Of frmRelOS)(oPrincipal, oPrincipal.OrdeDeServiçoReclamaçãoToolStripMenuItem)
                         oOS.dtpDataInicial.Value = #3/1/2001#
                         oOS.dtpDataFinal.Value = #3/31/2001#
                         ' Unchecking 20.11002 drops order 11003, the only order of unit 11002.
                         ' Single fails if the list does not hold that code exactly once.
                         oOS.lvAtend.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "20.11002").Checked = False
                         oOS.btImprimir.PerformClick()
                         Dim strTexto As String = Relatorio("Relatório de OS - Reclamação")
                         Assert.Contains("110.11.011001", strTexto)
                         Assert.Contains("110.11.011003", strTexto)
                         Assert.DoesNotContain("110.11.011002", strTexto)
                         ' Class 20.11001 has orders 11001 (concluded) and 11002 (open) in March:
                         ' total 2, concluded 1, cancelled 0, open 1, and 1 of 2 gives 50 percent
                         ' for both concluded and open. The print leaves these figures in
                         ' tmp_rel_os_det, where the query reads them.
                         Assert.Equal("2|1|0|1|50|50", CadastroTests.Valor("SELECT CONCAT_WS('|', `total`, `concluida`, `cancelada`, `aberta`, `perc_concluida`, `perc_aberta`) FROM `tmp_rel_os_det` WHERE `id_class_comercial` = '20.11001'"))
                         ' Opened at midnight of the first day of the period.
                         Assert.Equal("1", CadastroTests.Valor("SELECT `total` FROM `tmp_rel_os_det` WHERE `id_class_comercial` = '20.37301'"))
                         ' March 2000 contains none of the seeded orders, so the print is expected
                         ' to open no report.
                         oOS.dtpDataInicial.Value = #3/1/2000#
                         oOS.dtpDataFinal.Value = #3/31/2000#
                         oOS.btImprimir.PerformClick()
                         Assert.Equal(0, Relatorios(0))
                         oOS.Close()

                         Dim oMedidores = CadastroTests.Abrir(Of frmRelMedidores)(oPrincipal, oPrincipal.MedidoresInstaladosERetiradosToolStripMenuItem)
                         oMedidores.dtpDataInicial.Value = #3/1/2001#
                         oMedidores.dtpDataFinal.Value = #3/31/2001#
                         oMedidores.btImprimir.PerformClick()
                         strTexto = Relatorio("Relatório de Medidores")
                         Assert.Contains("MED11001", strTexto)
                         ' The exported text carries the total line with the quantity of the
                         ' single movement row.
                         Assert.Contains("pQuantidadeTotal = 1", strTexto)
                         oMedidores.Close()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Recording a cut on a unit's two unpaid invoices: refused attempts, the recorded cut, the
    ''' query screen and the cut-units report.
    ''' </summary>
    <Fact>
    Public Sub CorteRegistradoNasFaturasDaUnidadeSaiNaConsultaENoRelatorioDeCortadas()
        Cadastros()
        ' Two invoices of unit 11001 (zona 110, livro 11, conta 011001), for January and February
        ' 2001, which the cut screen is expected to list as two rows.
        classMySQL.Executar("INSERT INTO " & strFatWin & "`concorte` (`zona`, `livro`, `conta`, `mesano`, `numnf`, `valor`) VALUES ('110', '11', '011001', '01/2001', 11001, 10), ('110', '11', '011001', '02/2001', 11002, 20)")
        classMySQL.Executar("INSERT INTO `rel_medidores` (`id`, `id_uc`, `quantidade`, `data`) VALUES (11002, 11001, -1, NOW())")
        ComPrincipal(Sub(oPrincipal)
                         Dim oCorte = CadastroTests.Abrir(Of frmRegistraCorte)(oPrincipal, oPrincipal.MenuAtendimentoComercialSuspendeFornecimento)
                         ' The message counter is reset so the count below covers only the two
                         ' refused clicks.
                         CadastroTests.intMensagens = 0
                         ' With no unit chosen yet, this first click only raises a message.
                         oCorte.tsbRegistrar.PerformClick()
                         oCorte.LocalizarUC(11001)
                         Assert.Equal(2, oCorte.dwgFaturas.RowCount)
                         ' With the unit chosen but no meter reading typed, this second click
                         ' raises the second message, and the next check confirms that no cut date
                         ' was written.
                         oCorte.tsbRegistrar.PerformClick()
                         Assert.Equal(2, CadastroTests.intMensagens)
                         Assert.Equal("2", CadastroTests.Valor("SELECT COUNT(*) FROM " & strFatWin & "`concorte` WHERE `zona` = '110' AND `datacorte` IS NULL"))
                         ' The reading is typed with a comma as decimal separator and is expected
                         ' to be stored as 1234.5.
                         oCorte.txtLeitura.Text = "1234,5"
                         CadastroTests.bolConfirmar = True
                         oCorte.tsbRegistrar.PerformClick()
                         ' Both invoices now carry today's cut date, the reading and the unit's
                         ' name, so the count is 2.
                         Assert.Equal("2|1234.5|UC 11001", CadastroTests.Valor("SELECT CONCAT_WS('|', COUNT(*), MAX(`leitura`), MAX(`nome`)) FROM " & strFatWin & "`concorte` WHERE `zona` = '110' AND DATE(`datacorte`) = CURDATE()"))
                         Assert.Equal("C", CadastroTests.Valor("SELECT `situacao` FROM `uc` WHERE `id` = 11001"))
                         ' After a successful cut the invoice grid is emptied, and unit 11001 has
                         ' moved to situation C.
                         Assert.Equal(0, oCorte.dwgFaturas.RowCount)

                         oCorte.tsbConsultar.PerformClick()
                         ' Single requires that exactly one query window is open.
                         Dim oConsulta = Application.OpenForms.OfType(Of frmRegistraCorteConsulta).Single
                         oConsulta.tsbPesquisar.PerformClick()
                         ' One row per cut invoice carries the unit's formatted zlc, so two rows
                         ' are expected.
                         Assert.Equal(2, oConsulta.dwgReavisos.Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("Z.L.C.").Value.ToString = "110.11.011001"))
                         CadastroTests.intMensagens = 0
                         ' A start date of tomorrow cannot include today's cut, so the search
                         ' raises exactly one message.
                         oConsulta.dtpIni.Value = Today.AddDays(1)
                         oConsulta.tsbPesquisar.PerformClick()
                         Assert.Equal(1, CadastroTests.intMensagens)
                         oConsulta.Close()
                         oCorte.Close()

                         Dim oCortadas = CadastroTests.Abrir(Of frmRelUCsCortadas)(oPrincipal, oPrincipal.UCsCortadasToolStripMenuItem)
                         ' Zona 110 limits the report to the test units; unit 11003 was never cut
                         ' and must be absent.
                         oCortadas.txtZona.Text = "110"
                         oCortadas.btImprimir.PerformClick()
                         Dim strTexto As String = Relatorio("UCs Cortadas")
                         Assert.Contains("UC 11001", strTexto)
                         Assert.DoesNotContain("UC 11003", strTexto)
                         oCortadas.Close()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Holders found by matricula in the holder card, the registration card, the holder search, the
    ''' attendance list and the members screen.
    ''' </summary>
    <Fact>
    Public Sub SociosAchadosPelaMatriculaSaemNasFichasNaPesquisaENaListaDePresenca()
        Cadastros()
        ' Two invoices for unit 11001, billed in November and December of last year (the year is
        ' joined with '11' and '12') and due now. Holder 11002's units get none; that difference
        ' is what the search images and the attendance lists show.
        classMySQL.Executar("INSERT INTO " & strFatWin & "`nf` (`zona`, `livro`, `conta`, `flgst`, `anomes_fat`, `numnf`, `datavenc`, `valortot`) VALUES " &
                            "('110', '11', '011001', '', '" & (Now.Year - 1) & "11', 11001, NOW(), 10), ('110', '11', '011001', '', '" & (Now.Year - 1) & "12', 11002, NOW(), 20)")
        ComPrincipal(Sub(oPrincipal)
                         Dim oFicha = CadastroTests.Abrir(Of frmRelFichaSocio)(oPrincipal, oPrincipal.FichaToolStripMenuItem)
                         oFicha.btPesquisar.PerformClick()
                         ' The search dialog opened by the button is owned by the card window,
                         ' which is where it is found.
                         Dim oPesquisa = oFicha.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()
                         oPesquisa.txtCriterios.Text = "11001"
                         oPesquisa.btPesquisar.PerformClick()
                         Assert.Equal(1, oPesquisa.dtgResultado.RowCount)
                         ' Returning the chosen row fills the card's matricula and name, which the
                         ' next line checks.
                         oPesquisa.RetornarResultado()
                         Assert.Equal("11001|Socio 11001", oFicha.txtMatricula.Text & "|" & oFicha.txtNome.Text)
                         oFicha.btImprimir.PerformClick()
                         Assert.Contains("Socio 11001", Relatorio("Ficha de Sócio"))
                         CadastroTests.intMensagens = 0
                         ' Holder 11002 exists but has associado 0. Looking it up raises one
                         ' message and leaves the name empty.
                         oFicha.LocalizarConsumidor(11002, True)
                         Assert.Equal("1|", CadastroTests.intMensagens & "|" & oFicha.txtNome.Text)
                         ' Enter on a number that is no number looks nothing up and raises no error.
                         oFicha.txtMatricula.Text = "abc"
                         ' OnKeyPress is protected, so it is called through reflection with
                         ' character 13 to act like pressing Enter in the box.
                         GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oFicha.txtMatricula, {New KeyPressEventArgs(ChrW(13))})
                         Assert.Equal("1|", CadastroTests.intMensagens & "|" & oFicha.txtNome.Text)
                         oFicha.Close()

                         Dim oMatricula = CadastroTests.Abrir(Of frmRelFichaMatricula)(oPrincipal, oPrincipal.MenuRelatoriosFichaMatriculaSocio)
                         CadastroTests.intMensagens = 0
                         ' Printing before any holder is chosen raises one message and opens no
                         ' report.
                         oMatricula.btImprimir.PerformClick()
                         Assert.Equal(1, CadastroTests.intMensagens)
                         Assert.Equal(0, Relatorios(0))
                         oMatricula.LocalizarConsumidorReclamante(11001, True)
                         oMatricula.btImprimir.PerformClick()
                         Assert.Contains("Socio 11001", Relatorio("Ficha de Matrícula - 1ª via"))
                         ' 37399 is no holder, so both the code and the name boxes end up empty.
                         oMatricula.LocalizarConsumidorReclamante(37399, True)
                         Assert.Equal("|", oMatricula.txtCodigo.Text & "|" & oMatricula.txtNome.Text)
                         oMatricula.Close()

                         Dim oSocios = CadastroTests.Abrir(Of frmPesquisaSocio)(oPrincipal, oPrincipal.PesquisaSóciosToolStripMenuItem)
                         ' The open-invoice count picks the image; blank placeholders get a colour each here.
                         oSocios.ImageList1.Images.Clear()
                         For Each corImagem In {Drawing.Color.Red, Drawing.Color.Lime, Drawing.Color.Blue}
                             ' A 16×16 bitmap, so the pixel read at 8,8 lies inside it.
                             Dim bmpImagem As New Drawing.Bitmap(16, 16)
                             ' Disposed here: under Mono a Graphics finalized after its Bitmap can corrupt libgdiplus's heap.
                             Using grImagem = Drawing.Graphics.FromImage(bmpImagem)
                                 grImagem.Clear(corImagem)
                             End Using
                             ' The order of adding fixes the indices: red is image 0, lime 1, blue
                             ' 2.
                             oSocios.ImageList1.Images.Add(bmpImagem)
                         Next
                         ' Find searches all nested controls, and Single requires exactly one grid
                         ' with that name.
                         Dim dtgSocios = CType(oSocios.Controls.Find("dtgResultado", True).Single, DataGridView)
                         ' Returns the colour name of the row's image at its centre, as ARGB hex
                         ' such as "ffff0000", followed by one True or False for each of cells 27
                         ' to 30, telling whether that cell holds text.
                         Dim Faturas = Function(pLinha As DataGridViewRow) CType(pLinha.Cells(0).Value, Drawing.Bitmap).GetPixel(8, 8).Name & "|" & String.Join("|", Enumerable.Range(27, 4).Select(Function(i) Convert.ToString(pLinha.Cells(i).Value) <> ""))
                         oSocios.cmbFiltrarPor.SelectedIndex = 1
                         ' Holder 11002 owns units 11002 and 11003, and the search is expected to
                         ' return two records.
                         oSocios.txtCriterios.Text = "11002"
                         oSocios.btPesquisar.PerformClick()
                         Assert.Equal("Resultado da Pesquisa (2 registros encontrados)", oSocios.GroupBox2.Text)
                         ' Neither unit of holder 11002 has an invoice: image 0 gives red, and all
                         ' four cells are empty.
                         Assert.All(dtgSocios.Rows.Cast(Of DataGridViewRow), Sub(r) Assert.Equal("ffff0000|False|False|False|False", Faturas(r)))
                         oSocios.btnRpt.PerformClick()
                         Assert.Contains("Ex socio 11002", Relatorio("Relação de Sócios"))
                         oSocios.cmbFiltrarPor.SelectedIndex = 0
                         ' The trailing space is part of the criteria, and the search is still
                         ' expected to find exactly one record.
                         oSocios.txtCriterios.Text = "Socio 11001 "
                         oSocios.btPesquisar.PerformClick()
                         Assert.Equal("Resultado da Pesquisa (1 registro encontrado)", oSocios.GroupBox2.Text)
                         ' The column is found by its header text, so the check does not depend on
                         ' column order.
                         Assert.Equal("Socio 11001", dtgSocios.Rows(0).Cells(dtgSocios.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText = "Nome Consumidor").Index).Value)
                         ' Holder 11001 has the two seeded invoices: image 2 gives blue, and all
                         ' four cells hold text.
                         Assert.Equal("ff0000ff|True|True|True|True", Faturas(dtgSocios.Rows(0)))
                         oSocios.Close()

                         Dim oVotacao = CadastroTests.Abrir(Of frmRelSocioVotacao)(oPrincipal, oPrincipal.FolhaDeVotaçãoToolStripMenuItem)
                         ' With the restricted option on, holder 11001 is listed. With it off,
                         ' 11001 is left out and holder 11002 is listed.
                         oVotacao.chkListarRestrito.Checked = True
                         oVotacao.btImprimir.PerformClick()
                         Assert.Contains("Socio 11001", Relatorio("Lista de Presença"))
                         oVotacao.chkListarRestrito.Checked = False
                         oVotacao.btImprimir.PerformClick()
                         Dim strEmDia As String = Relatorio("Lista de Presença")
                         Assert.DoesNotContain("Socio 11001", strEmDia)
                         Assert.Contains("Ex socio 11002", strEmDia)
                         oVotacao.Close()

                         Dim oAssociados = CadastroTests.Abrir(Of frmAssociados)(oPrincipal, oPrincipal.AssociadosToolStripMenuItem)
                         oAssociados.txtCriterios.Text = "11002"
                         oAssociados.btPesquisar.PerformClick()
                         ' Holder 11002 has associado 0 and is shown as Desassociado; the count
                         ' box reports the single row.
                         Assert.Equal("11002|Ex socio 11002|Desassociado", String.Join("|", oAssociados.dtgResultado.Rows(0).Cells("Matrícula").Value, oAssociados.dtgResultado.Rows(0).Cells("Nome").Value, oAssociados.dtgResultado.Rows(0).Cells("Situação").Value))
                         Assert.Equal("1", oAssociados.txtQtde.Text)
                         oAssociados.Close()
                     End Sub)
    End Sub

    ''' <summary>The text of the cells of a spreadsheet the program wrote (its XML parts, read through the zip classes).</summary>
    Private Shared Function Planilha(ByVal pArquivo As String) As String
        Dim asmZip = Reflection.Assembly.Load("System.IO.Compression, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b77a5c561934e089")
        Dim strTexto As String = ""
        Using stmArquivo As IO.Stream = IO.File.OpenRead(pArquivo)
            ' Created on the open file stream, which the Using block closes once all entries are
            ' read.
            Dim objZip As Object = Activator.CreateInstance(asmZip.GetType("System.IO.Compression.ZipArchive"), stmArquivo)
            For Each objParte As Object In objZip.Entries
                Using rdrParte As New IO.StreamReader(CType(objParte.Open(), IO.Stream))
                    strTexto &= rdrParte.ReadToEnd()
                End Using
            Next
        End Using
        IO.File.Delete(pArquivo)
        Return strTexto
    End Function

    ''' <summary>
    ''' Puts pPasta into the form's private folder dialog through reflection, then calls the form's
    ''' private exportar method, so the spreadsheet is written to that folder without a user
    ''' choosing it.
    ''' </summary>
    Private Shared Sub Exportar(ByVal pTela As Form, ByVal pPasta As String)
        CType(pTela.GetType.GetField("_FolderBrowserDialog1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(pTela), FolderBrowserDialog).SelectedPath = pPasta
        pTela.GetType.GetMethod("exportar", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pTela, Nothing)
    End Sub

    ''' <summary>
    ''' Protocol search and print, audit search, two spreadsheet exports and order generation for
    ''' disconnected units with a branch.
    ''' </summary>
    <Fact>
    Public Sub AtendimentosOrdensEAuditoriaPesquisadosEExportados()
        Cadastros()
        ' INSERT IGNORE keeps any row that already has one of these ids; '30.12.04' is the class
        ' the branch-removal order must get later.
        classMySQL.Executar("INSERT IGNORE INTO `classificacao_comercial` (`id`, `descricao`, `anexoi`) VALUES ('20.11001', 'Recl 11001', 1), ('30.01.11001', 'Ligacao 11001', 0), ('30.12.04', 'Retirada de Ramal', 0)")
        ' Orders 11001 (complaint, concluded 2001-03-06) and 11002 (complaint, open since
        ' 2001-03-07), and order 11003, a connection with ti 'R' concluded 2001-03-09.
        classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `data`, `data_conclusao`, `status`, `status_sub`, `ti`, `valor`) VALUES " &
                            "(11001, 1, 11001, '20.11001', 'Recl 11001', '2001-03-05 10:00:00', '2001-03-06 10:00:00', 'Concluída', 'Aprovada', 'U', 0), (11002, 1, 11003, '20.11001', 'Recl 11001', '2001-03-07 10:00:00', NULL, 'Aberta', NULL, 'U', 0), " &
                            "(11003, 1, 11003, '30.01.11001', 'Ligacao 11001', '2001-03-08 10:00:00', '2001-03-09 10:00:00', 'Concluída', 'Aprovada', 'R', 12.5)")
        classMySQL.Executar("INSERT INTO `os_conclusao` (`id`, `id_sub`, `procedente`) VALUES (11001, 1, '1')")
        ' The protocol's observation text is the search criterion used below.
        classMySQL.Executar("INSERT INTO `atendimento_comercial` (`protocolo`, `sub_protocolo`, `codigo_classificacao_comercial`, `nome_uc`, `observacao`, `data_hora`, `id_usuario`) VALUES (11001, 1, '20.11001', 'UC 11001', 'Obs 11001', NOW(), 1)")
        ' Leaves an audit row for unit 11001 that the audit search must find; Limpar removes it
        ' through the uc_auditoria range.
        classPrincipal.SalvarAuditoria("uc", "11001", "O", 11001, 1, "20.11001")
        ComPrincipal(Sub(oPrincipal)
                         Dim oProtocolos = CadastroTests.Abrir(Of frmRelOSAtendimentoComercial)(oPrincipal, oPrincipal.OSAtendimentoComercialProtocoloToolStripMenuItem)
                         Dim dtgProtocolos As DataGridView = oProtocolos.Controls.Find("dtgResultado", True)(0)
                         oProtocolos.txtCriterios.Text = "Obs 11001"
                         oProtocolos.btPesquisa.PerformClick()
                         Assert.Equal(1, dtgProtocolos.RowCount)
                         dtgProtocolos.CurrentCell = dtgProtocolos.Rows(0).Cells(0)
                         dtgProtocolos.Rows(0).Selected = True
                         ' OnCellDoubleClick is protected and is invoked through reflection on row
                         ' 0, cell 0, after that row is made current and selected. It opens the
                         ' protocol report whose title carries protocol 11001.
                         GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dtgProtocolos, {New DataGridViewCellEventArgs(0, 0)})
                         Dim strTexto As String = Relatorio("Protocolo de Atendimento 11001")
                         Assert.Contains("UC 11001", strTexto)
                         Assert.Contains("Recl 11001", strTexto)
                         oProtocolos.Close()

                         Dim oAuditoria = CadastroTests.Abrir(Of frmPesquisaAuditoria)(oPrincipal, oPrincipal.PesquisaDeAlteraçõesEAuditoriaToolStripMenuItem)
                         oAuditoria.cmbTabela.SelectedItem = "uc_auditoria"
                         oAuditoria.btPesquisar.PerformClick()
                         Assert.Equal(1, CType(oAuditoria.Controls.Find("dtgResultado", True)(0), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) r.Cells("id").Value.ToString = "11001"))
                         oAuditoria.Close()

                         ' The export writes into the temp folder, and Planilha deletes each file
                         ' once it has been read.
                         Dim strPasta As String = IO.Path.GetTempPath
                         Dim oPAC = CadastroTests.Abrir(Of frmPACReclamacoes)(oPrincipal, oPrincipal.ReclamaçõesToolStripMenuItem)
                         oPAC.dtpInicio.Value = #3/1/2001#
                         oPAC.dtpFim.Value = #3/31/2001#
                         Exportar(oPAC, strPasta)
                         ' The file name carries the period as MMyyyy twice. The concluded order's
                         ' date 2001-03-06 appears, while the open order's 2001-03-07 does not.
                         strTexto = Planilha(IO.Path.Combine(strPasta, "PAC_Reclamacoes-032001-032001.xlsx"))
                         Assert.Contains("2001-03-06", strTexto)
                         Assert.DoesNotContain("2001-03-07", strTexto)
                         oPAC.Close()

                         Dim oLigacoes = CadastroTests.Abrir(Of frmPacLigReligDeslig)(oPrincipal, oPrincipal.LigaçõesReligaçõesEDesligamentosToolStripMenuItem)
                         oLigacoes.dtpInicio.Value = #3/1/2001#
                         oLigacoes.dtpFim.Value = #3/31/2001#
                         Exportar(oLigacoes, strPasta)
                         ' Only the connection order is exported: its ti 'R' is expected to appear
                         ' as "Rural", and the complaint class must not appear.
                         strTexto = Planilha(IO.Path.Combine(strPasta, "PAC_LIG.RELIG.DESLIG.-032001-032001.xlsx"))
                         Assert.Contains("Ligacao 11001", strTexto)
                         Assert.Contains("Rural", strTexto)
                         Assert.DoesNotContain("Recl 11001", strTexto)
                         oLigacoes.Close()

                         Dim oRamais = CadastroTests.Abrir(Of frmRelUCDesligadaRamal)(oPrincipal, oPrincipal.UCsDesligadasComRamalToolStripMenuItem)
                         ' Unit 11002 has been disconnected since 2001-01-01 and has a branch, so
                         ' it qualifies for 30 days. Unit 11001 is connected and must be missing.
                         oRamais.txtDias.Text = "30"
                         oRamais.btPesquisar.PerformClick()
                         For Each oItem As ListViewItem In oRamais.lvResultado.Items
                             ' Every item other than 11002 is unchecked, so the order is generated
                             ' only for the test unit, even when the list also holds other rows.
                             oItem.Checked = oItem.Text = "11002"
                         Next
                         Assert.Equal(1, oRamais.lvResultado.CheckedItems.Count)
                         Assert.DoesNotContain("11001", oRamais.lvResultado.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                         CadastroTests.bolConfirmar = True
                         oRamais.btGerarOS.PerformClick()
                         ' The generated order gets the branch-removal class. Its id comes from
                         ' the program, and Limpar removes it through id_uc.
                         Assert.Equal("30.12.04|11002", CadastroTests.Valor("SELECT CONCAT_WS('|', `id_class_comercial`, `id_uc`) FROM `os` WHERE `id_uc` = 11002"))
                         oRamais.btPesquisar.PerformClick()
                         ' After a new search, unit 11002 is still listed but no longer checked.
                         Assert.False(oRamais.lvResultado.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "11002").Checked)
                         oRamais.Close()
                     End Sub)
    End Sub

    ''' <summary>
    ''' Complaint and ombudsman counts for March 2001, with mean time, deadline split and printing.
    ''' </summary>
    <Fact>
    Public Sub ControleDeAtendimentosContaAsReclamacoesDoPeriodoEImprime()
        Cadastros()
        ' prazo_urbano gives class 20.37301 a deadline of 2, which orders 37301 and 37302 are
        ' measured against.
        classMySQL.Executar("INSERT IGNORE INTO `classificacao_comercial` (`id`, `descricao`, `anexoi`, `prazo_urbano`) VALUES ('20.11001', 'Recl 11001', 1, 15), ('20.37301', 'Recl 37301', 1, 2), ('20.37302', 'Recl 37302', 1, 15)")
        classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `data`, `data_conclusao`, `ti`) VALUES " &
                            "(11001, 1, 11001, '20.11001', 'Recl 11001', '2001-03-05 10:00:00', '2001-03-06 10:00:00', 'U'), (11002, 1, 11003, '20.11001', 'Recl 11001', '2001-03-07 10:00:00', NULL, 'U'), " &
                            "(37301, 1, 11001, '20.37301', 'Recl 37301', '2001-03-05 10:00:00', '2001-03-06 10:00:00', 'U'), (37302, 1, 11001, '20.37301', 'Recl 37301', '2001-03-05 10:00:00', '2001-03-20 10:00:00', 'U'), " &
                            "(37303, 1, 11003, '20.37302', 'Recl 37302', '2001-03-01 00:00:00', '2001-03-02 00:00:00', 'U')")
        ' Order 37303 is marked not well-founded, so its class shows 0 in Procedente and 1 in
        ' Improcedente.
        classMySQL.Executar("INSERT INTO `os_conclusao` (`id`, `id_sub`, `procedente`) VALUES (11001, 1, '1'), (37301, 1, '1'), (37302, 1, '1'), (37303, 1, '0')")
        classMySQL.Executar("INSERT INTO `classificacao_comercial` (`id`, `descricao`, `ouvidoria`) VALUES ('60.37301', 'Ouv 37301', 1), ('60.37302', 'Ouv 37302', 1)")
        ' Ombudsman items 37301 and 37302 are concluded after 1 and 3 days. Item 37303 is not
        ' well-founded and ends after its deadline.
        classMySQL.Executar("INSERT INTO `ouvidoria` (`id`, `id_classificacao_comercial`, `descricao_classificacao_comercial`, `procedente`, `data_inclusao`, `data_prazo`, `data_conclusao`) VALUES " &
                            "(37301, '60.37301', 'Ouv 37301', '1', '2001-03-05 10:00:00', '2001-03-10', '2001-03-06 10:00:00'), (37302, '60.37301', 'Ouv 37301', '1', '2001-03-05 10:00:00', '2001-03-10', '2001-03-08 10:00:00'), " &
                            "(37303, '60.37302', 'Ouv 37302', '0', '2001-03-07 10:00:00', '2001-03-07 12:00:00', '2001-03-09 10:00:00')")
        ComPrincipal(Sub(oPrincipal)
                         Dim oControle = CadastroTests.Abrir(Of frmRelatorioControleAtendimentos)(oPrincipal, oPrincipal.RelatorioControleAtendimentosToolStripMenuItem)
                         ' The form opens with the ombudsman filter selected; the test switches to
                         ' the complaint filter first.
                         Assert.True(oControle.rbtFiltroOuvidoria.Checked)
                         oControle.rbtFiltroAnexoI.Checked = True
                         oControle.rbtPeriodoPeriodoFaixa.Checked = True
                         oControle.dtpIni.Value = #3/1/2001#
                         oControle.dtpFim.Value = #3/31/2001#
                         oControle.tsbProcessar.PerformClick()
                         Dim dtgResultado As DataGridView = oControle.Controls.Find("dtgResultado", True)(0)
                         Dim dgrLinha As DataGridViewRow = dtgResultado.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Descrição").Value.ToString = "Recl 11001")
                         ' Class Recl 11001 has orders 11001 (concluded, well-founded) and 11002
                         ' (open): 2 received, 1 concluded, 1 well-founded, 0 not.
                         Assert.Equal("2|1|1|0", String.Join("|", dgrLinha.Cells("Recebidas").Value, dgrLinha.Cells("Concluídas").Value, dgrLinha.Cells("Procedente").Value, dgrLinha.Cells("Improcedente").Value))
                         ' Each group counts its own items; 37302 took 12 business days against a deadline of 2, and 37303 came in at midnight of the first day.
                         Dim Grupo = Function(pGrade As String, pDescricao As String, pColunas As String()) As String
                                         Dim dtgGrade As DataGridView = oControle.Controls.Find(pGrade, True)(0)
                                         Dim dgrGrupo = dtgGrade.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells("Descrição").Value.ToString = pDescricao)
                                         ' CDbl turns each cell into a number before joining, so a
                                         ' stored 192.0 is still written as "192".
                                         Return String.Join("|", pColunas.Select(Function(c) CDbl(dgrGrupo.Cells(c).Value)))
                                     End Function
                         Dim strColunas As String() = {"Recebidas", "Concluídas", "Procedente", "Improcedente", "Média"}
                         ' The mean comes out in hours: 37301 took 24 hours and 37302 took 360 (5
                         ' to 20 March), and (24 + 360) / 2 = 192.
                         Assert.Equal("2|2|2|0|192", Grupo("dtgResultado", "Recl 37301", strColunas))
                         ' The only order, 37303, is not well-founded, and the mean shows 0 even
                         ' though it took 24 hours.
                         Assert.Equal("1|1|0|1|0", Grupo("dtgResultado", "Recl 37302", strColunas))
                         Assert.Equal("1|1", Grupo("dtgEstatistica", "Recl 37301", {"Dentro Prazo", "Fora Prazo"}))
                         oControle.tsbImprimir.PerformClick()
                         ' The title is matched exactly as built, with the period written as
                         ' dd/MM/yyyy.
                         Assert.Contains("Recl 11001 | 2 | 1", Relatorio("Relatório de Relatório de Reclamações  - Período: 01/03/2001 até 31/03/2001"))
                         oControle.rbtFiltroOuvidoria.Checked = True
                         oControle.tsbProcessar.PerformClick()
                         ' Ombudsman items 37301 and 37302 took 24 and 72 hours, and (24 + 72) / 2
                         ' = 48.
                         Assert.Equal("2|2|2|0|48", Grupo("dtgResultado", "Ouv 37301", strColunas))
                         Assert.Equal("1|1|0|1|0", Grupo("dtgResultado", "Ouv 37302", strColunas))
                         Assert.Equal("0|0", Grupo("dtgEstatistica", "Ouv 37302", {"Dentro Prazo", "P.D.P."}))
                         oControle.Close()
                         ' Once the report form is closed, the main window is expected to be
                         ' enabled again.
                         Assert.True(oPrincipal.Enabled)
                     End Sub)
    End Sub

End Class
