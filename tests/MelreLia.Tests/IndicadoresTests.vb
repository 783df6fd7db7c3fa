Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos
Imports System.Data

''' <summary>
''' DRP/DRC indicators, management indicators and the annex reports, opened from the main menu.
''' Rows carry codes 10001-10999 (this file's range), competence 11/2099, and are deleted by the tests.
''' </summary>
Public Class IndicadoresTests

    ''' <summary>
    ''' Returns the single value of pSQL as text; every expected value below is compared as a
    ''' string. GROUP_CONCAT and CONCAT are used to fold several fields or rows into one comparable
    ''' value.
    ''' </summary>
    Private Shared Function Valor(ByVal pSQL As String) As String
        Return CadastroTests.Valor(pSQL)
    End Function

    <Fact>
    Public Sub DrpDrcAbreCompetenciaCadastraUCMetaCalculaConsultaEFechaCompetencia()
        ' The main form is never shown. CadastroTests.Abrir opens each screen by clicking one of
        ' its menu items.
        Dim oPrincipal As New frmPrincipal
        ' Collects the ids of all open competences (fechado NULL or 0) as a comma list, or "" when
        ' none are open. They are closed before the test so the screens see only the test's
        ' competence, and reopened by id in Finally.
        Dim strAbertas As String = Valor("SELECT IFNULL(GROUP_CONCAT(`id`), '') FROM `fechamento_competencia` WHERE IFNULL(`fechado`, 0) = 0")
        Dim tmrCompetencia As New Timer With {.Interval = 100}
        ' The handler does nothing until the start-of-competence form is visible. It then types
        ' 112099 and clicks Abrir. This answers the prompt that appears when no competence is
        ' open.
        AddHandler tmrCompetencia.Tick, Sub()
                                            Dim oInicio As FrmInicioCompetencia = Application.OpenForms.OfType(Of FrmInicioCompetencia).FirstOrDefault
                                            If oInicio Is Nothing OrElse Not oInicio.Visible Then Exit Sub
                                            oInicio.txtMesAno.Text = "112099"
                                            oInicio.btAbrir.PerformClick()
                                        End Sub
        ' The XML export asks for the file in Mono's save dialog: its name box gets strArquivo, then Save.
        Dim strArquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "partl_10001.xml")
        Dim tmrArquivo As New Timer With {.Interval = 100}
        AddHandler tmrArquivo.Tick, Sub()
                                        ' Only a visible dialog is handled, so a dialog that was
                                        ' just closed is not filled again.
                                        Dim oDialogo As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm" AndAlso f.Visible)
                                        If oDialogo Is Nothing Then Exit Sub
                                        Dim flgCampo As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                        ' The dialog form keeps its FileDialog in the private
                                        ' field "owner". That dialog's own private combo box and
                                        ' button are then reached through GetType(FileDialog).
                                        Dim oSalvar As Object = oDialogo.GetType.GetField("owner", flgCampo).GetValue(oDialogo)
                                        CType(GetType(FileDialog).GetField("fileNameComboBox", flgCampo).GetValue(oSalvar), ComboBox).Text = strArquivo
                                        CType(GetType(FileDialog).GetField("openSaveButton", flgCampo).GetValue(oSalvar), Button).PerformClick()
                                    End Sub
        Try
            ' The ids come from GROUP_CONCAT of numeric ids, so they can be pasted into the IN
            ' list directly.
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 1 WHERE `id` IN (" & strAbertas & ")")
            ' strBD_FatWin names the billing schema. The unit, its invoice for billing month
            ' 209911 and the set 10001 are written there, since the calculation and the XML read
            ' them from that schema.
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `id_antigo`, `zona`, `livro`, `conta`, `nome`) VALUES (10001, 10001, '100', '01', '010001', 'UC 10001')")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `unid_id`, `cons_id`, `zona`, `livro`, `conta`, `grupo`, `ta`, `numnf`, `anomes_fat`, `flgmedfat`, `itensserv`) " &
                                "VALUES (10001, 10001, 10001, '100', '01', '010001', 'B', '01B1', 10001, '209911', 'N', '01B1011201?0.5$;0302010090?100$;')")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`conjunto` (`id`, `codigo`, `nome`) VALUES (10001, '10001', 'Conjunto 10001')")
            ' Both timers start before any screen opens, because the first screen already triggers
            ' the competence prompt.
            tmrCompetencia.Start()
            tmrArquivo.Start()
            ' This flag is read by CadastroTests' dialog handling. It is set both here and inside
            ' the action, so it holds when the first screen's dialogs appear.
            CadastroTests.bolConfirmar = True
            CadastroTests.ComDialogos(Sub()
                                                CadastroTests.bolConfirmar = True
                                                Dim oCadastro = CadastroTests.Abrir(Of frmCadastroUC_DRP_DRC)(oPrincipal, oPrincipal.menuCadastroDrpDrcToolStripMenuItem1)
                                                ' The timer has opened 11/2099, so the entry screen
                                                ' shows that competence, still open (fechado 0).
                                                Assert.Equal("112099", oCadastro.txtMesAno.Text)
                                                Assert.Equal("0", Valor("SELECT IFNULL(`fechado`, 0) FROM `fechamento_competencia` WHERE `ano_mes` = 209911"))

                                                oCadastro.txtCodigoUC.Text = "10001"
                                                oCadastro.txtValorDRC.Text = "0,5"
                                                oCadastro.btSalvar.PerformClick()
                                                ' A save with only DRC filled writes no row.
                                                Assert.Equal("0", Valor("SELECT COUNT(*) FROM `drp_drc` WHERE `codigo_uc` = '10001'"))
                                                oCadastro.txtValorDRP.Text = "1,5"
                                                oCadastro.btSalvar.PerformClick()
                                                ' DRP "1,5" and DRC "0,5", typed with decimal
                                                ' commas, are stored as 1.50 and 0.50. The formatted
                                                ' reference is stored as 11/2099.
                                                Assert.Equal("209911|1.50|0.50|11/2099", Valor("SELECT CONCAT(`ano_mes`, '|', `drp_indicador`, '|', `drc_indicador`, '|', `mes_ano_formatado`) FROM `drp_drc` WHERE `codigo_uc` = '10001'"))
                                                oCadastro.Close()

                                                Dim oMetas = CadastroTests.Abrir(Of frmCadastroMetas_DRP_DRC)(oPrincipal, oPrincipal.menuMetasDrpDrcToolStripMenuItem1)
                                                ' This target is dated inside the competence month,
                                                ' and the cleanup deletes it by that exact date.
                                                oMetas.txtDataCadastro.Value = New Date(2099, 11, 30)
                                                oMetas.txtValorDRP.Text = "1"
                                                oMetas.txtValorDRC.Text = "1"
                                                oMetas.btSalvar.PerformClick()
                                                oMetas.Close()

                                                Dim oCalculo = CadastroTests.Abrir(Of FrmCalculoDRP_DRC)(oPrincipal, oPrincipal.menuCalculoDrpDrcToolStripMenuItem1)
                                                CadastroTests.intMensagens = 0
                                                oCalculo.btAtualizar.PerformClick()
                                                Assert.Equal(0, CadastroTests.intMensagens)
                                                ' Cells 0, 16, 21, 22 and 26 of the first grid row
                                                ' must read 10001, 50,00, 3, 0 and 0,75. Cell 26 is
                                                ' the value later stored as `ressarcir`.
                                                Assert.Equal("10001|50,00|3|0|0,75", String.Join("|", {0, 16, 21, 22, 26}.Select(Function(c) oCalculo.dgvDRP_DRC.Rows(0).Cells(c).Value.ToString)))
                                                oCalculo.btImprimir.PerformClick()
                                                ' Printing stores the displayed amount, 0,75, in
                                                ' drp_drc_impressao.
                                                Assert.Equal("0,75", Valor("SELECT `ressarcir` FROM `drp_drc_impressao` WHERE `ano_mes` = 209911 AND `uc` = '10001'"))
                                                ' Every report window is closed so none stays open
                                                ' behind the next screens.
                                                For Each oRelatorio In Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).ToList
                                                    oRelatorio.Close()
                                                Next
                                                CadastroTests.intMensagens = 0
                                                oCalculo.btXml.PerformClick()
                                                ' The export ends with exactly one message. The file
                                                ' checked is the _S02 one, and the cleanup removes
                                                ' both the _S01 and _S02 names.
                                                Assert.Equal(1, CadastroTests.intMensagens)
                                                Assert.Contains("<codigo_conjunto>10001</codigo_conjunto>", IO.File.ReadAllText(IO.Path.Combine(IO.Path.GetTempPath, "partl_10001_S02.xml")))
                                                ' The export also writes the 0,75 amount as a
                                                ' billing agreement (convenios) for unit 10001.
                                                Assert.Equal("0,75", Valor("SELECT `valor` FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` WHERE `unid_id` = 10001"))
                                                oCalculo.Close()

                                                Dim oConsulta = CadastroTests.Abrir(Of FrmConsultaDRP_DRC)(oPrincipal, oPrincipal.ConsultaToolStripMenuItem)
                                                oConsulta.txtMesAno.Text = "112099"
                                                oConsulta.btBuscar.PerformClick()
                                                ' The query screen reloads the stored row: cell 0
                                                ' holds the unit and cell 26 holds the amount.
                                                Assert.Equal("10001|0,75", oConsulta.dgvDRP_DRC.Rows(0).Cells(0).Value.ToString & "|" & oConsulta.dgvDRP_DRC.Rows(0).Cells(26).Value.ToString)
                                                oConsulta.Close()

                                                CadastroTests.bolConfirmar = True
                                                Dim oFechamento = CadastroTests.Abrir(Of FrmFechamentoDrpDrc)(oPrincipal, oPrincipal.menuFechamentoDrpDrcToolStripMenuItem1)
                                                ' Competence 209912 was not inserted by the test; it
                                                ' exists only after the flow above. Single fails if
                                                ' it is missing or appears twice.
                                                Dim oLinha As DataGridViewRow = oFechamento.dgvCompetencias.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(0).Value.ToString = "209912")
                                                oFechamento.dgvCompetencias.CurrentCell = oLinha.Cells(0)
                                                oFechamento.btFecharCompetencia.PerformClick()
                                                ' Closing 209912 leaves both 209911 and 209912
                                                ' closed.
                                                Assert.Equal("1|1", Valor("SELECT GROUP_CONCAT(`fechado` ORDER BY `ano_mes` SEPARATOR '|') FROM `fechamento_competencia` WHERE `ano_mes` IN (209911, 209912)"))
                                                ' The grid is empty because every other open
                                                ' competence was closed at the start.
                                                Assert.Equal(0, oFechamento.dgvCompetencias.Rows.Count)
                                                oFechamento.Close()
                                            End Sub)
        Finally
            ' The timers are disposed first so they cannot act on forms during cleanup.
            tmrCompetencia.Dispose()
            tmrArquivo.Dispose()
            For Each strSufixo In {"_S01.xml", "_S02.xml"}
                IO.File.Delete(IO.Path.Combine(IO.Path.GetTempPath, "partl_10001" & strSufixo))
            Next
            ' Agreements are removed for unit 10004 as well, the unit the annex III test writes
            ' to.
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` WHERE `unid_id` IN (10001, 10004)")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`conjunto` WHERE `id` = 10001")
            classMySQL.Executar("DELETE FROM `drp_drc` WHERE `codigo_uc` = '10001'")
            classMySQL.Executar("DELETE FROM `drp_drc_impressao` WHERE `ano_mes` = 209911")
            classMySQL.Executar("DELETE FROM `drp_drc_metas` WHERE `data_cadastro` = '2099-11-30'")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `unid_id` = 10001")
            classMySQL.Executar("DELETE FROM `fechamento_competencia` WHERE `ano_mes` IN (209911, 209912)")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` = 10001")
            ' Only the competences that were open before the test are reopened.
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 0 WHERE `id` IN (" & strAbertas & ")")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DrpDrcExclusaoRecusadaNaoImpedeNovaUCEEdicaoComMilharGravaOValor()
        Dim oPrincipal As New frmPrincipal
        Dim strAbertas As String = Valor("SELECT IFNULL(GROUP_CONCAT(`id`), '') FROM `fechamento_competencia` WHERE IFNULL(`fechado`, 0) = 0")
        ' Every question is answered No; other messages are closed.
        Dim tmrNao As New Timer With {.Interval = 50}
        AddHandler tmrNao.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                        ' Buttons are matched by their English or Portuguese
                                        ' caption. A box without a No button, such as a plain
                                        ' notice, is simply closed.
                                        Dim btNao As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "No" Or b.Text = "Não")
                                        If btNao IsNot Nothing Then btNao.PerformClick() Else f.Close()
                                    Next
                                End Sub
        Try
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 1 WHERE `id` IN (" & strAbertas & ")")
            ' 209810 becomes the only open competence, so the entry screen uses it without the
            ' start prompt.
            classMySQL.Executar("INSERT INTO `fechamento_competencia` (`ano_mes`, `mes`, `ano`, `fechado`) VALUES (209810, '10', 2098, 0)")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `id_antigo`, `zona`, `livro`, `conta`, `nome`) VALUES (37500, 37500, '375', '00', '037500', 'UC 37500'), (37501, 37501, '375', '01', '037501', 'UC 37501')")
            tmrNao.Start()
            ' The action is called directly rather than through ComDialogos, so tmrNao alone
            ' answers every box.
            Dim acaoCadastro As Action = Sub()
                                                Dim oCadastro = CadastroTests.Abrir(Of frmCadastroUC_DRP_DRC)(oPrincipal, oPrincipal.menuCadastroDrpDrcToolStripMenuItem1)
                                                oCadastro.txtCodigoUC.Text = "37500"
                                                oCadastro.txtValorDRP.Text = "1234,5"
                                                oCadastro.txtValorDRC.Text = "1"
                                                oCadastro.btSalvar.PerformClick()
                                                ' Deleting the row is refused: the next save is still a new unit.
                                                oCadastro.dgvApuracao.CurrentCell = oCadastro.dgvApuracao.Rows(0).Cells(2)
                                                ' The delete question is answered No, so row 37500
                                                ' stays.
                                                oCadastro.btExcluir.PerformClick()
                                                oCadastro.txtCodigoUC.Text = "37501"
                                                oCadastro.txtValorDRP.Text = "2"
                                                oCadastro.txtValorDRC.Text = "3"
                                                oCadastro.btSalvar.PerformClick()
                                                ' 37501 is saved as its own row, which shows the
                                                ' refused delete did not leave the screen in edit
                                                ' mode.
                                                Assert.Equal("2.00|3.00", Valor("SELECT CONCAT(`drp_indicador`, '|', `drc_indicador`) FROM `drp_drc` WHERE `ano_mes` = 209810 AND `codigo_uc` = '37501'"))
                                                ' Editing a value shown with a thousands separator keeps it.
                                                oCadastro.dgvApuracao.CurrentCell = oCadastro.dgvApuracao.Rows.Cast(Of DataGridViewRow).Single(Function(r) r.Cells(2).Value.ToString = "37500").Cells(2)
                                                oCadastro.btEditar.PerformClick()
                                                oCadastro.txtValorDRC.Text = "4"
                                                oCadastro.btSalvar.PerformClick()
                                                ' 37500 keeps 1234.50 after editing only DRC. The
                                                ' value is shown in the grid with a thousands
                                                ' separator, and reading it back must not change it.
                                                Assert.Equal("1234.50|4.00", Valor("SELECT CONCAT(`drp_indicador`, '|', `drc_indicador`) FROM `drp_drc` WHERE `ano_mes` = 209810 AND `codigo_uc` = '37500'"))
                                                oCadastro.Close()
                                            End Sub
            acaoCadastro()
        Finally
            tmrNao.Dispose()
            ' Every row of 209810 is removed, covering both units saved above.
            classMySQL.Executar("DELETE FROM `drp_drc` WHERE `ano_mes` = 209810")
            classMySQL.Executar("DELETE FROM `fechamento_competencia` WHERE `ano_mes` = 209810")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` IN (37500, 37501)")
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 0 WHERE `id` IN (" & strAbertas & ")")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DrpDrcXmlComONomePropostoEIndicadorNuloGeraS01ES02()
        Dim oPrincipal As New frmPrincipal
        Dim strAbertas As String = Valor("SELECT IFNULL(GROUP_CONCAT(`id`), '') FROM `fechamento_competencia` WHERE IFNULL(`fechado`, 0) = 0")
        ' A dedicated folder is used so the assertion can list exactly the files the export wrote.
        Dim strPasta As String = IO.Path.Combine(IO.Path.GetTempPath, "partl_37510")
        ' The proposed name is "APLTIQ", then the distributor code left-padded with zeros to five
        ' characters (for example "42" gives "00042"), then "INDICADORES_", today's date as
        ' ddMMyyyy and "_S0". The export adds 1 or 2.
        Dim strNome As String = "APLTIQ" & classPrincipal.GetConfig("aneel.codigo_distribuidora", "", "", "").PadLeft(5, "0"c) & "INDICADORES_" & Format(Date.Now, "ddMMyyyy") & "_S0"
        Dim tmrArquivo As New Timer With {.Interval = 100}
        AddHandler tmrArquivo.Tick, Sub()
                                        Dim oDialogo As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm" AndAlso f.Visible)
                                        If oDialogo Is Nothing Then Exit Sub
                                        Dim flgCampo As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
                                        Dim oSalvar As Object = oDialogo.GetType.GetField("owner", flgCampo).GetValue(oDialogo)
                                        ' The dialog is answered with the _S01 name. The export
                                        ' writes the _S02 file next to it on its own.
                                        CType(GetType(FileDialog).GetField("fileNameComboBox", flgCampo).GetValue(oSalvar), ComboBox).Text = IO.Path.Combine(strPasta, strNome & "1.xml")
                                        CType(GetType(FileDialog).GetField("openSaveButton", flgCampo).GetValue(oSalvar), Button).PerformClick()
                                    End Sub
        Try
            IO.Directory.CreateDirectory(strPasta)
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 1 WHERE `id` IN (" & strAbertas & ")")
            classMySQL.Executar("INSERT INTO `fechamento_competencia` (`ano_mes`, `mes`, `ano`, `fechado`) VALUES (209810, '10', 2098, 0)")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` (`id`, `id_antigo`, `zona`, `livro`, `conta`, `nome`) VALUES (37510, 37510, '375', '10', '037510', 'UC 37510')")
            ' The unit in the main schema points to billing unit 37510 and carries the
            ' sorteio_aneel flag '1'.
            classMySQL.Executar("INSERT INTO `uc` (`id`, `unid_id_fatwin`, `sorteio_aneel`) VALUES (37510, 37510, '1')")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`conjunto` (`id`, `codigo`, `nome`) VALUES (37510, '37510', 'Conjunto 37510')")
            ' The DRP indicator is NULL on purpose; the XML must still be written, with 0 in its
            ' place.
            classMySQL.Executar("INSERT INTO `drp_drc` (`ano_mes`, `codigo_uc`, `drp_indicador`, `drc_indicador`, `mes_ano_formatado`) VALUES (209810, '37510', NULL, 0.5, '10/2098')")
            tmrArquivo.Start()
            CadastroTests.ComDialogos(Sub()
                                                Dim oCalculo = CadastroTests.Abrir(Of FrmCalculoDRP_DRC)(oPrincipal, oPrincipal.menuCalculoDrpDrcToolStripMenuItem1)
                                                oCalculo.btAtualizar.PerformClick()
                                                ' No competence prompt appears here because 209810
                                                ' is already open.
                                                oCalculo.btXml.PerformClick()
                                                oCalculo.Close()
                                            End Sub)
            ' The names are sorted so the array order does not depend on directory order. Exactly
            ' the two suffixed files must exist.
            Assert.Equal({strNome & "1.xml", strNome & "2.xml"}, IO.Directory.GetFiles(strPasta).Select(Function(f) IO.Path.GetFileName(f)).OrderBy(Function(f) f).ToArray)
            Assert.Contains("<valor_indicador>0</valor_indicador>", IO.File.ReadAllText(IO.Path.Combine(strPasta, strNome & "1.xml")))
        Finally
            tmrArquivo.Dispose()
            If IO.Directory.Exists(strPasta) Then IO.Directory.Delete(strPasta, True)
            classMySQL.Executar("DELETE FROM `drp_drc` WHERE `ano_mes` = 209810")
            ' 209811 is deleted too, matching the first test, where the following competence
            ' exists after the flow.
            classMySQL.Executar("DELETE FROM `fechamento_competencia` WHERE `ano_mes` IN (209810, 209811)")
            classMySQL.Executar("DELETE FROM `uc` WHERE `id` = 37510")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`conjunto` WHERE `id` = 37510")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` WHERE `id` = 37510")
            If strAbertas <> "" Then classMySQL.Executar("UPDATE `fechamento_competencia` SET `fechado` = 0 WHERE `id` IN (" & strAbertas & ")")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnexoIIIProcessaOMesRessarceEMesComXmlNaoEProcessado()
        Dim oPrincipal As New frmPrincipal
        Try
            ' 10001 runs 45 days (opened in October, concluded on 11-15). 10002 runs 10 days.
            ' 10003 was cancelled and must be left out. 10004 is the meter change for unit 10004.
            classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_consumidor`, `id_class_comercial`, `descr_class_comercial`, `nome`, `data`, `data_conclusao`, `data_cancelamento`) VALUES " &
                                "(10001, 1, 10001, 10001, '30.07', 'Aferição', 'Teste 10001', '2099-10-01 08:00:00', '2099-11-15 08:00:00', NULL), " &
                                "(10002, 1, 10001, 10001, '30.07', 'Aferição', 'Teste 10002', '2099-11-01 08:00:00', '2099-11-11 08:00:00', NULL), " &
                                "(10003, 1, 10001, 10001, '30.07', 'Aferição', 'Teste 10003', '2099-11-01 08:00:00', '2099-11-05 08:00:00', '2099-11-02 08:00:00'), " &
                                "(10004, 1, 10004, 10004, '30.10', 'Troca de medidor', 'Teste 10004', '2099-10-01 08:00:00', '2099-11-10 08:00:00', NULL)")
            ' A group B unit that consumed 150 kWh: bands up to 30, 100 and 220 kWh at 100, 200 and 300 per MWh;
            ' its order is late, so it is compensated with its code's description, with no error.
            classMySQL.Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `zlc`, `grupo`, `unid_id_fatwin`) VALUES (10004, 10004, '100.01.010004', 'B', 10004)")
            ' The invoice covers reading dates from 2099-10-20 to 2099-11-20 for the 150 kWh unit.
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`unid_id`, `grupo`, `codclas`, `itensserv`, `numnf`, `anomes_fat`, `mesano_ref`, `flgst`, `fatura_final`, `dataleit`, `dataleitant`) " &
                                "VALUES (10004, 'B', '1000', '030201009001?150;', 10004, '209911', '209911', '', '0', '2099-11-20', '2099-10-20')")
            classMySQL.Executar("INSERT INTO `" & classPrincipal.strBD_FatWin & "`.`tarifa` (`num`, `limitkwh`, `valor`, `datanova`, `referencia`) VALUES " &
                                "('01B3101201', 30, 100, '01/01/2099', '2099-01-01'), ('01B3101202', 100, 200, '01/01/2099', '2099-01-01'), ('01B3101203', 220, 300, '01/01/2099', '2099-01-01')")
            CadastroTests.ComDialogos(Sub()
                                                Dim oAnexo = CadastroTests.Abrir(Of frmRelatorioAnexo3QualidadeAtendimento)(oPrincipal, oPrincipal.AtendimentoComercialToolStripMenuItem)
                                                oAnexo.dtpMesAno.Value = New Date(2099, 11, 1)
                                                CadastroTests.intMensagens = 0
                                                oAnexo.tsbProcessar.PerformClick()
                                                Assert.Equal(0, CadastroTests.intMensagens)
                                                ' Only the two uncancelled inspections are listed
                                                ' under order 16/11, with 45 and 10 days.
                                                Assert.Equal("10001:45|10002:10", Valor("SELECT GROUP_CONCAT(CONCAT(`protocolo`, ':', `pv`) ORDER BY `protocolo` SEPARATOR '|') FROM `anexoiii_os` WHERE `ano_mes` = 209911 AND `ordem_a` = 16 AND `ordem_b` = 11"))
                                                Dim oLinha As DataRow = CType(oAnexo.dwgResultado.DataSource, DataTable).Select("ordem = 16")(0)
                                                ' The average deadline is (45 + 10) / 2 = 27,5 over
                                                ' a quantity of 2.
                                                Assert.Equal("2|27,5", oLinha("quantidade").ToString & "|" & oLinha("prazo_medio").ToString)
                                                ' 30 kWh in the first band, 70 in the second and 50 in the third: 3 + 14 + 15.
                                                Assert.Equal("32", Valor("SELECT `eusd` FROM `anexoiii_os` WHERE `ano_mes` = 209911 AND `protocolo` = 10004"))

                                                ' This pending compensation (enviado 0) is inserted
                                                ' directly for unit 10001, with value 12.34 and
                                                ' reference 11/2099.
                                                classMySQL.Executar("INSERT INTO `anexoiii_ressarcimento` (`anomes`, `id_consumidor`, `id_uc`, `sequencia_os`, `unid_id`, `zona`, `livro`, `conta`, `id_codigo`, `valor`, `referencia`, `protocolo`, `sub_protocolo`, `enviado`) " &
                                                                    "VALUES (209911, 10001, 10001, 10001, 10001, '100', '01', '010001', 9070000041, 12.34, '11/2099', 10001, 1, 0)")
                                                oAnexo.tsbPesquisar.PerformClick()
                                                ' The search finds the pending row, which enables
                                                ' the compensate button.
                                                Assert.True(oAnexo.tsbRessarcir.Enabled)
                                                CadastroTests.bolConfirmar = True
                                                oAnexo.tsbRessarcir.PerformClick()
                                                Assert.Equal("1", Valor("SELECT `enviado` FROM `anexoiii_ressarcimento` WHERE `anomes` = 209911 AND `id_consumidor` = 10001"))
                                                ' The sent row becomes a billing agreement in state
                                                ' NOVO. It carries the same code and value, and runs
                                                ' over the whole month after the reference.
                                                Assert.Equal("9070000041|12.34|2099-12-01|2099-12-31|NOVO", Valor("SELECT CONCAT(`convenio`, '|', `valor`, '|', `dt_ini`, '|', `dt_fim`, '|', `sit`) FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` WHERE `unid_id` = 10001"))

                                                ' Once xml_gerado is set, reprocessing must keep the
                                                ' month's rows: order 10002 is deleted, yet the
                                                ' count stays at 3 (10001, 10002, 10004).
                                                classMySQL.Executar("UPDATE `anexoiii_os` SET `xml_gerado` = 1 WHERE `ano_mes` = 209911")
                                                classMySQL.Executar("DELETE FROM `os` WHERE `id` = 10002")
                                                oAnexo.tsbProcessar.PerformClick()
                                                Assert.Equal("3", Valor("SELECT COUNT(*) FROM `anexoiii_os` WHERE `ano_mes` = 209911"))

                                                oAnexo.chk_IASC.Checked = True
                                                ' Checking the IASC box enables both of its period
                                                ' pickers.
                                                Assert.True(oAnexo.dtp_IASC_MesAno_Ini.Enabled And oAnexo.dtp_IASC_MesAno_Fim.Enabled)
                                                oAnexo.Close()
                                            End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `os` WHERE `id` BETWEEN 10001 AND 10004")
            classMySQL.Executar("DELETE FROM `uc` WHERE `id` = 10004")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `unid_id` = 10004")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`tarifa` WHERE `referencia` = '2099-01-01'")
            classMySQL.Executar("DELETE FROM `anexoiii_os` WHERE `ano_mes` = 209911")
            classMySQL.Executar("DELETE FROM `anexoiii_ressarcimento` WHERE `anomes` = 209911")
            classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` WHERE `unid_id` IN (10001, 10004)")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ReligacoesDeUrgenciaContamTempoEmHorasEForaDoPrazoUrbano()
        Dim oPrincipal As New frmPrincipal
        Dim intClasse As Integer = 0
        Dim strTexto As String = ""
        Try
            ' INSERT IGNORE leaves an existing class untouched. intClasse receives the count the
            ' Finally checks for 1, so only a class created by this test is deleted.
            classMySQL.Executar("INSERT IGNORE INTO `classificacao_comercial` (`id`, `descricao`, `prazo_urbano`, `prazo_rural`) VALUES ('30.02.02', 'Religação de urgência', 4, 8)", True, True, intClasse)
            ' 10011 takes 6 h and 10012 takes 2 h. 10013 is cancelled and must not be listed.
            classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_class_comercial`, `nome`, `ti`, `data`, `data_conclusao`, `data_cancelamento`) VALUES " &
                                "(10011, 1, '30.02.02', 'Teste 10011', 'U', '2099-11-01 08:00:00', '2099-11-01 14:00:00', NULL), " &
                                "(10012, 1, '30.02.02', 'Teste 10012', 'U', '2099-11-02 08:00:00', '2099-11-02 10:00:00', NULL), " &
                                "(10013, 1, '30.02.02', 'Teste 10013', 'U', '2099-11-03 08:00:00', '2099-11-03 20:00:00', '2099-11-03 09:00:00')")
            CadastroTests.ComDialogos(Sub()
                                                Dim oIndicador = CadastroTests.Abrir(Of frmRelatorioIndicadores3001e300202)(oPrincipal, oPrincipal.MenuRelatoriosIndicadoresReligacoesUrgencia)
                                                oIndicador.dtpDataInicial.Value = New Date(2099, 11, 1)
                                                oIndicador.dtpDataFinal.Value = New Date(2099, 11, 30)
                                                oIndicador.btImprimir.PerformClick()
                                                ' The report is read here instead of through a
                                                ' shared helper; the text is kept in strTexto so the
                                                ' assertions can run after the cleanup.
                                                Dim oRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last
                                                Dim strArquivo As String = IO.Path.GetTempFileName
                                                oRelatorio.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
                                                strTexto = IO.File.ReadAllText(strArquivo)
                                                IO.File.Delete(strArquivo)
                                                oRelatorio.Close()
                                                oIndicador.Close()
                                            End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `os` WHERE `id` BETWEEN 10011 AND 10013")
            If intClasse = 1 Then classMySQL.Executar("DELETE FROM `classificacao_comercial` WHERE `id` = '30.02.02'")
            oPrincipal.Dispose()
        End Try
        ' The average is (6 + 2) / 2 = 4,00 hours. Against the urban deadline of 4 hours, only
        ' 10011 (6 h) is late, so one order is out of time.
        Assert.Contains("Quantidade: 2 - Tempo médio: 4,00 horas - Fora do prazo: 1", strTexto)
        Assert.Contains("Teste 10011", strTexto)
        Assert.DoesNotContain("Teste 10013", strTexto)
    End Sub

    <Fact>
    Public Sub AtendimentosDoMesVaoParaOArquivoDaAneelEPastaInexistenteERecusada()
        Dim oPrincipal As New frmPrincipal
        Dim strPasta As String = IO.Path.Combine(IO.Path.GetTempPath, "partl_10021")
        ' The file name uses the distributor code from configuration, with "0000" as the default,
        ' plus the month 209911.
        Dim strArquivo As String = IO.Path.Combine(strPasta, "ATENDIMENTOS_" & classPrincipal.GetConfig("aneel.codigo_distribuidora", "0000", "", "") & "_209911.csv")
        Try
            ' The folder must not exist, so the first generation can be shown to write nothing.
            If IO.Directory.Exists(strPasta) Then IO.Directory.Delete(strPasta, True)
            ' Only 10021 should be exported: 10022 has event F, and 10023 falls in December.
            classMySQL.Executar("INSERT INTO `atendimento_comercial` (`id`, `protocolo`, `sub_protocolo`, `codigo_classificacao_comercial`, `evento`, `nome_consumidor`, `id_uc`, `data_hora`) VALUES " &
                                "(10021, 10021, 1, '10.01', 'I', 'Teste 10021', 10021, '2099-11-05 09:30:00'), (10022, 10022, 1, '10.01', 'F', 'Teste 10022', 10022, '2099-11-05 10:00:00'), (10023, 10023, 1, '10.01', 'I', 'Teste 10023', 10023, '2099-12-01 00:00:00')")
            CadastroTests.ComDialogos(Sub()
                                                Dim oExporta = CadastroTests.Abrir(Of frmAneelGerarAtendimentos)(oPrincipal, oPrincipal.MenuRelatoriosIndicadoresAneelExportaAntendimentos)
                                                oExporta.dtpMesAno.Value = New Date(2099, 11, 1)
                                                oExporta.txtPasta.Text = strPasta
                                                oExporta.btGerar.PerformClick()
                                                ' The folder is missing, so no file is written.
                                                Assert.False(IO.File.Exists(strArquivo))
                                                IO.Directory.CreateDirectory(strPasta)
                                                oExporta.btGerar.PerformClick()
                                                oExporta.Close()
                                            End Sub)
            Dim strLinhas() As String = IO.File.ReadAllLines(strArquivo)
            ' The file holds one data row after the first line, so only 10021 was exported.
            Assert.Equal(2, strLinhas.Length)
            ' The row starts with protocol, sub, the date and time in dd/MM/yyyy HH:mm:ss, and
            ' then the classification, all separated by semicolons.
            Assert.StartsWith("10021;1;05/11/2099 09:30:00;10.01;", strLinhas(1))
            Assert.Contains("Teste 10021", strLinhas(1))
        Finally
            classMySQL.Executar("DELETE FROM `atendimento_comercial` WHERE `protocolo` BETWEEN 10021 AND 10023")
            If IO.Directory.Exists(strPasta) Then IO.Directory.Delete(strPasta, True)
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SacLeOXmlPorMunicipioETipologiaESomaOsTotaisEArquivoInvalidoERecusado()
        Dim oPrincipal As New frmPrincipal
        Dim strArquivo As String = IO.Path.Combine(IO.Path.GetTempPath, "partl_10031.xml")
        Try
            ' The file has one municipality with two typologies. The second has no deadline
            ' elements, which the import must accept.
            IO.File.WriteAllText(strArquivo, "<servicoSCR><referencia><agente>10031</agente><mes_referencia>11</mes_referencia><ano_referencia>2099</ano_referencia></referencia>" &
                                 "<SAC><Municipio CODIGO_MUNICIPIO=""4300001""><Tipologia CODIGO_TIPOLOGIA=""20.01"" CODIGO_FORMA_CONTATO=""1""><Quantidade_recebidas>5</Quantidade_recebidas>" &
                                 "<Quantidade_procedentes>3</Quantidade_procedentes><Quantidade_improcedentes>2</Quantidade_improcedentes><Prazo_tratamento_procedentes>4.5</Prazo_tratamento_procedentes>" &
                                 "<Prazo_tratamento_improcedentes>2</Prazo_tratamento_improcedentes></Tipologia><Tipologia CODIGO_TIPOLOGIA=""20.02"" CODIGO_FORMA_CONTATO=""2""><Quantidade_recebidas>1</Quantidade_recebidas>" &
                                 "<Quantidade_procedentes>1</Quantidade_procedentes><Quantidade_improcedentes>0</Quantidade_improcedentes></Tipologia></Municipio></SAC></servicoSCR>")
            CadastroTests.ComDialogos(Sub()
                                                Dim oSAC = CadastroTests.Abrir(Of frmGeraIndGer_SAC)(oPrincipal, oPrincipal.IndgerToolStripMenuItem1)
                                                oSAC.txtArquivo.Text = strArquivo
                                                oSAC.btImportar.PerformClick()
                                                Assert.Equal("Agente 10031 - 11/2099", oSAC.lblReferencia.Text)
                                                ' The totals add up both typologies: 5 + 1 = 6
                                                ' received, 3 + 1 = 4 upheld and 2 + 0 = 2 not
                                                ' upheld.
                                                Assert.Equal("Recebidas: 6 - Procedentes: 4 - Improcedentes: 2", oSAC.lblTotal.Text)
                                                ' The first seven cells of the first row carry
                                                ' municipality, typology, contact form, the three
                                                ' counts and the upheld deadline, 4.5.
                                                Assert.Equal("4300001|20.01|1|5|3|2|4.5", String.Join("|", oSAC.dgvIndicadores.Rows(0).Cells.Cast(Of DataGridViewCell).Take(7).Select(Function(c) c.Value)))
                                                Assert.Equal(2, oSAC.dgvIndicadores.Rows.Count)

                                                ' The file is replaced by XML without the expected
                                                ' structure.
                                                IO.File.WriteAllText(strArquivo, "<outro/>")
                                                CadastroTests.intMensagens = 0
                                                oSAC.btImportar.PerformClick()
                                                Assert.Equal(1, CadastroTests.intMensagens)
                                                ' Rejecting the file gives one message and leaves
                                                ' the previous two rows in the grid.
                                                Assert.Equal(2, oSAC.dgvIndicadores.Rows.Count)
                                                oSAC.Close()
                                            End Sub)
        Finally
            IO.File.Delete(strArquivo)
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub IndicadoresGerenciaisTotalizamPorMesEClassificacaoDoMunicipioEPeriodoInvertidoERecusado()
        Dim oPrincipal As New frmPrincipal
        Try
            classMySQL.Executar("INSERT INTO `uc` (`id`, `cidade`) VALUES (10041, 'Cidade 10041')")
            ' 10041 is urban and takes 3 days against a 2-day deadline, so it is late. 10042 is
            ' urban and takes 1 day. 10043 is rural and 10044 has no unit, so neither passes the
            ' Urbana and municipality filters.
            classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_uc`, `id_class_comercial`, `descr_class_comercial`, `prazo`, `ti`, `data`, `data_conclusao`) VALUES " &
                                "(10041, 1, 10041, '30.07', 'Aferição', 2, 'U', '2099-11-01 08:00:00', '2099-11-04 08:00:00'), (10042, 1, 10041, '30.07', 'Aferição', 2, 'U', '2099-11-10 08:00:00', '2099-11-11 08:00:00'), " &
                                "(10043, 1, 10041, '30.07', 'Aferição', 2, 'R', '2099-11-10 08:00:00', '2099-11-11 08:00:00'), (10044, 1, 0, '30.07', 'Aferição', 2, 'U', '2099-11-10 08:00:00', '2099-11-11 08:00:00')")
            CadastroTests.ComDialogos(Sub()
                                                Dim oIndicadores = CadastroTests.Abrir(Of frmGeraIndicadoresGerenciais)(oPrincipal, oPrincipal.MenuRelatoriosIndicadoresGerenciais)
                                                oIndicadores.cmbMunicipio.SelectedItem = "Cidade 10041"
                                                oIndicadores.cmbTDist.SelectedItem = "Urbana"
                                                oIndicadores.dtpDataInicial.Value = New Date(2099, 12, 1)
                                                ' The start date is after the end date.
                                                oIndicadores.dtpDataFinal.Value = New Date(2099, 11, 1)
                                                CadastroTests.intMensagens = 0
                                                oIndicadores.tsbProcessar.PerformClick()
                                                Assert.Equal(1, CadastroTests.intMensagens)
                                                ' The inverted period gives one message and keeps
                                                ' the save button hidden.
                                                Assert.False(oIndicadores.tsbSalvar.Visible)

                                                oIndicadores.dtpDataInicial.Value = New Date(2099, 11, 1)
                                                oIndicadores.tsbProcessar.PerformClick()
                                                Dim dtbIndicadores As DataTable = CType(oIndicadores.dgwTabelaColunas.DataSource, DataTable)
                                                Assert.Equal(1, dtbIndicadores.Rows.Count)
                                                ' One row remains for 11/2099 and 30.07. It counts 2
                                                ' orders with an average of (3 + 1) / 2 = 2,00 days,
                                                ' and 1 out of time.
                                                Assert.Equal("11/2099|30.07|2|2,00|1", String.Join("|", {"mes_ano", "classificacao", "quantidade", "prazo_medio", "fora_prazo"}.Select(Function(c) dtbIndicadores.Rows(0)(c).ToString)))
                                                ' The save button shows only after a successful run.
                                                Assert.True(oIndicadores.tsbSalvar.Visible)
                                                oIndicadores.Close()
                                            End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `os` WHERE `id` BETWEEN 10041 AND 10044")
            classMySQL.Executar("DELETE FROM `uc` WHERE `id` = 10041")
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnexoIContaRecebidasEProcedentesDoMesPorClassificacao()
        Dim oPrincipal As New frmPrincipal
        Try
            classMySQL.Executar("INSERT INTO `classificacao_comercial` (`id`, `descricao`, `anexoi`, `calc_der_fer`) VALUES ('20.10010', 'Reclamação 10010', 1, 0)")
            ' 10051 is concluded 24 hours after opening. 10052 is still open.
            classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_class_comercial`, `descr_class_comercial`, `nome`, `data`, `data_conclusao`) VALUES " &
                                "(10051, 1, '20.10010', 'Reclamação 10010', 'Teste 10051', '2099-11-02 08:00:00', '2099-11-03 08:00:00'), (10052, 1, '20.10010', 'Reclamação 10010', 'Teste 10052', '2099-11-05 08:00:00', NULL)")
            ' Only 10051 is marked as upheld.
            classMySQL.Executar("INSERT INTO `os_conclusao` (`id`, `id_sub`, `procedente`) VALUES (10051, 1, '1')")
            CadastroTests.ComDialogos(Sub()
                                                Dim oAnexo = CadastroTests.Abrir(Of frmRelatorioAnexo1Reclamacao)(oPrincipal, oPrincipal.ReclamaçãoToolStripMenuItem)
                                                oAnexo.dtpMesAno.Value = New Date(2099, 11, 1)
                                                CadastroTests.intMensagens = 0
                                                oAnexo.tsbProcessar.PerformClick()
                                                Assert.Equal(0, CadastroTests.intMensagens)
                                                ' Both orders count as received. Only 10051 counts
                                                ' as upheld, and the open 10052 is not counted as
                                                ' not upheld. The average of 24 is the 24 hours of
                                                ' 10051, the only concluded order.
                                                Assert.Equal("2|1|0|24", Valor("SELECT CONCAT(`recebida`, '|', `procedente`, '|', `improcedente`, '|', ROUND(`prazo_medio`)) FROM `anexoi_total` WHERE `ano_mes` = 209911 AND `id_classificacao_comercial` = '20.10010'"))
                                                oAnexo.Close()
                                            End Sub)
        Finally
            classMySQL.Executar("DELETE FROM `os_conclusao` WHERE `id` = 10051")
            classMySQL.Executar("DELETE FROM `os` WHERE `id` BETWEEN 10051 AND 10052")
            classMySQL.Executar("DELETE FROM `classificacao_comercial` WHERE `id` = '20.10010'")
            classMySQL.Executar("DELETE FROM `anexoi_os` WHERE `ano_mes` = 209911")
            classMySQL.Executar("DELETE FROM `anexoi_total` WHERE `ano_mes` = 209911")
            classMySQL.Executar("DELETE FROM `anexoi_manifestacoes_total` WHERE `ano_mes` = 209911")
            oPrincipal.Dispose()
        End Try
    End Sub

End Class
