Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The metering screens of the main menu, opened from their menu items as a user does. Rows use
''' ids and names in 81xx (this file's range) and are deleted by the tests.
''' </summary>
Public Class MedicaoTests

    ''' <summary>
    ''' Prefix of the metering database. Each table name is appended to it in backquotes, as in
    ''' "`db`.`medidor`".
    ''' </summary>
    Private Shared ReadOnly strMedicao As String = "`" & classPrincipal.strBD_Medicao & "`."

    ''' <summary>
    ''' Audit rows are deleted before the meters, because their subquery finds meter ids through the
    ''' MED81 numbers.
    ''' </summary>
    Private Shared Sub Limpar()
        classMySQL.Executar("DELETE FROM " & strMedicao & "`medidor_auditoria` WHERE `id` IN (SELECT `id` FROM " & strMedicao & "`medidor` WHERE `numero` LIKE 'MED81%')")
        classMySQL.Executar("DELETE FROM " & strMedicao & "`medidor` WHERE `numero` LIKE 'MED81%'")
        classMySQL.Executar("DELETE FROM " & strMedicao & "`ramal_auditoria` WHERE `id` BETWEEN 8100 AND 8199")
        classMySQL.Executar("DELETE FROM " & strMedicao & "`ramal` WHERE `id` BETWEEN 8100 AND 8199")
        ' Lookup tables filled by Cadastros. They share the 8100-8199 id range.
        For Each strTabela As String In {"fabricante", "tipo_medidor_almox", "situacao", "material"}
            classMySQL.Executar("DELETE FROM " & strMedicao & "`" & strTabela & "` WHERE `id` BETWEEN 8100 AND 8199")
        Next
        classMySQL.Executar("DELETE FROM `uc_auditoria` WHERE `id` BETWEEN 8100 AND 8199")
        classMySQL.Executar("DELETE FROM `uc` WHERE `id` BETWEEN 8100 AND 8199")
        classMySQL.Executar("DELETE FROM `rel_medidores` WHERE `id` BETWEEN 8100 AND 8199")
    End Sub

    Private Shared Sub Cadastros()
        Limpar()
        classMySQL.Executar("INSERT INTO " & strMedicao & "`fabricante` (`id`, `descricao`) VALUES (8101, 'Fabricante 8101')")
        classMySQL.Executar("INSERT INTO " & strMedicao & "`tipo_medidor_almox` (`id`, `descricao`) VALUES (8101, 'Tipo 8101'), (8102, 'Tipo 8102')")
        classMySQL.Executar("INSERT INTO " & strMedicao & "`situacao` (`id`, `sigla`, `descricao`) VALUES (8101, 'V', 'Vago 8101'), (8102, 'I', 'Instalado 8102')")
        classMySQL.Executar("INSERT INTO " & strMedicao & "`material` (`id`, `descricao`) VALUES (8101, 'Cabo 8101')")
    End Sub

    ''' <summary>
    ''' A window that receives the search result. Its method has the name that
    ''' MedidorCadastradoEAchadoPelaPesquisaDasConclusoesComAuditoria passes to PesquisarMedidor,
    ''' and IdRecebido keeps the id it is given so the test can compare it.
    ''' </summary>
    Public Class FormOrigem
        Inherits Form
        Public IdRecebido As Integer
        Public Sub LocalizarMedidor(ByVal pId As Integer)
            IdRecebido = pId
        End Sub
    End Class

    <Fact>
    Public Sub MedidorCadastradoEAchadoPelaPesquisaDasConclusoesComAuditoria()
        Cadastros()
        ' The main window is only created, not shown through a login. Its menu items open the
        ' screens, and it is disposed in Finally.
        Dim oPrincipal As New frmPrincipal
        Try
            CadastroTests.ComDialogos(Sub()
                                                Dim oTela = CadastroTests.Abrir(Of Medicao.UI.frmCadastroMedidor)(oPrincipal, oPrincipal.MedidorToolStripMenuItem)
                                                CadastroTests.Preencher(oTela, "numero", "MED8101")
                                                CadastroTests.Preencher(oTela, "id_tipo_medidor", "Tipo 8101")
                                                CadastroTests.Preencher(oTela, "situacao", "Vago 8101")
                                                oTela.btSalvar.PerformClick()
                                                ' Without a manufacturer the save must not write the
                                                ' meter. The count is checked before the
                                                ' manufacturer is filled.
                                                Assert.Equal("0", CadastroTests.Valor("SELECT COUNT(*) FROM " & strMedicao & "`medidor` WHERE `numero` = 'MED8101'"))
                                                CadastroTests.Preencher(oTela, "id_fabricante", "Fabricante 8101")
                                                oTela.btSalvar.PerformClick()
                                                CadastroTests.Preencher(oTela, "modelo", "M8101")
                                                ' The second successful save, after the model is
                                                ' set, changes the same meter, so the query for the
                                                ' number still returns one id.
                                                oTela.btSalvar.PerformClick()
                                                oTela.Close()
                                            End Sub)
            Dim strId As String = CadastroTests.Valor("SELECT `id` FROM " & strMedicao & "`medidor` WHERE `numero` = 'MED8101'")
            ' The situation is stored as its code V, although it was chosen by the description
            ' 'Vago 8101'.
            Assert.Equal("Fabricante 8101|Tipo 8101|V|M8101", CadastroTests.Valor("SELECT CONCAT_WS('|', `descricao_fabricante`, `descricao_tipo_medidor`, `situacao`, `modelo`) FROM " & strMedicao & "`medidor` WHERE `id` = " & strId))
            ' The audit letters are joined in id_auditoria order with no separator. Three rows are
            ' expected for this meter.
            Assert.Equal("UOU", CadastroTests.Valor("SELECT GROUP_CONCAT(`tipo_auditoria` ORDER BY `id_auditoria` SEPARATOR '') FROM " & strMedicao & "`medidor_auditoria` WHERE `id` = " & strId))

            Dim oOrigem As New FormOrigem
            oOrigem.Show()
            ' The filter on situation 'V' keeps this meter in the results, because it was saved as
            ' Vago.
            Medicao.UI.modPesquisa.PesquisarMedidor(oOrigem, "LocalizarMedidor", classPrincipal.strBD_Medicao, "`md`.`situacao` = 'V'")
            Dim oPesquisa = oOrigem.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples)().Single()
            oPesquisa.txtCriterios.Text = "MED8101"
            oPesquisa.btPesquisar.PerformClick()
            Assert.Equal(1, oPesquisa.dtgResultado.RowCount)
            oPesquisa.RetornarResultado()
            ' The id returned through LocalizarMedidor must be the stored one.
            Assert.Equal(CInt(strId), oOrigem.IdRecebido)
            oOrigem.Close()
        Finally
            Limpar()
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RamaisDoSGDImportadosERelacionadosAsUnidades()
        Cadastros()
        ' Only units 8101 and 8102 exist. The relation file below also names unit 8199, which does
        ' not exist.
        classMySQL.Executar("INSERT INTO `uc` (`id`, `nome`, `zlc`) VALUES (8101, 'UC 8101', '81018101810'), (8102, 'UC 8102', '81028102810')")
        ' Temporary files hold the CSV input. They are deleted in Finally.
        Dim strRamais As String = IO.Path.GetTempFileName
        Dim strPares As String = IO.Path.GetTempFileName
        Dim oPrincipal As New frmPrincipal
        Try
            CadastroTests.ComDialogos(Sub()
                                                ' This first file has no link type or phase columns.
                                                ' The import must write nothing.
                                                IO.File.WriteAllText(strRamais, "id;descricao;senha" & vbLf & "8101;Ramal 8101;x" & vbLf)
                                                Dim oImporta = CadastroTests.Abrir(Of Medicao.UI.frmImportaRamalSGD)(oPrincipal, oPrincipal.MenuFerramentasRamalImportacaoGIS)
                                                oImporta.txtArquivo.Text = strRamais
                                                oImporta.btImportar.PerformClick()
                                                Assert.Equal("0", CadastroTests.Valor("SELECT COUNT(*) FROM " & strMedicao & "`ramal` WHERE `id` = 8101"))
                                                ' Ramal 8102 leaves fase_n empty. The assert reads
                                                ' it through IFNULL as 0.
                                                IO.File.WriteAllText(strRamais, "id;descricao;tipo_ligacao;fase_a;fase_n" & vbLf & "8101;Ramal 8101;A;1;1" & vbLf & "8102;Ramal 8102;S;1;" & vbLf)
                                                oImporta.btImportar.PerformClick()
                                                oImporta.Close()

                                                ' Unit 8199 has no row, so only unit 8101 gets
                                                ' linked from this file.
                                                IO.File.WriteAllText(strPares, "id_uc;id_ramal" & vbLf & "8101;8101" & vbLf & "8199;8101" & vbLf)
                                                Dim oSGD = CadastroTests.Abrir(Of Medicao.UI.frmRelacionamentoSGD)(oPrincipal, oPrincipal.MenuFerramentasRamalRelacionamentoGIS)
                                                oSGD.txtArquivo.Text = strPares
                                                oSGD.btRelacionar.PerformClick()
                                                oSGD.Close()

                                                Dim oRegistros = CadastroTests.Abrir(Of Medicao.UI.frmRelacionamentoRegistros)(oPrincipal, oPrincipal.MenuFerramentasRamalRelacionamentoRegistros)
                                                ' Unit 8102 is linked by hand on the records screen
                                                ' after it is selected by id.
                                                oRegistros.dgvRegistros.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("id").Value.ToString = "8102").Selected = True
                                                CadastroTests.Preencher(oRegistros, "id_ramal", "Ramal 8102")
                                                oRegistros.btSalvar.PerformClick()
                                                oRegistros.Close()
                                            End Sub)
            Assert.Equal("1|1|A;1|0|S", CadastroTests.Valor("SELECT GROUP_CONCAT(CONCAT_WS('|', `fase_a`, IFNULL(`fase_n`, 0), `tipo_ligacao`) ORDER BY `id` SEPARATOR ';') FROM " & strMedicao & "`ramal` WHERE `id` IN (8101, 8102)"))
            ' Both units must now point to their links: 8101 from the file and 8102 from the
            ' records screen.
            Assert.Equal("8101|8102", CadastroTests.Valor("SELECT GROUP_CONCAT(`id_ramal` ORDER BY `id` SEPARATOR '|') FROM `uc` WHERE `id` IN (8101, 8102)"))
            Assert.Equal("OU", CadastroTests.Valor("SELECT GROUP_CONCAT(`tipo_auditoria` ORDER BY `id_auditoria` SEPARATOR '') FROM `uc_auditoria` WHERE `id` = 8101"))
        Finally
            IO.File.Delete(strRamais)
            IO.File.Delete(strPares)
            Limpar()
            oPrincipal.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaldoPorTipoEMedidoresRetiradosNoPeriodo()
        Cadastros()
        ' Type 8102 gets two meters in situation V and one in I. Type 8101 gets one V, which must
        ' not enter the 8102 row.
        classMySQL.Executar("INSERT INTO " & strMedicao & "`medidor` (`numero`, `id_tipo_medidor`, `descricao_tipo_medidor`, `situacao`) VALUES " &
                            "('MED8102', 8102, 'Tipo 8102', 'V'), ('MED8103', 8102, 'Tipo 8102', 'V'), ('MED8104', 8102, 'Tipo 8102', 'I'), ('MED8105', 8101, 'Tipo 8101', 'V')")
        ' Of these movement rows, only 8102 is negative and dated today. 8101 is positive, and
        ' 8103 is dated 2000-01-01.
        classMySQL.Executar("INSERT INTO `rel_medidores` (`id`, `id_medidor`, `quantidade`, `tipo_medidor`, `data`) VALUES " &
                            "(8101, 0, 1, 'Tipo 8102', NOW()), (8102, 0, -1, 'Tipo 8102', NOW()), (8103, 0, -1, 'Tipo 8102', '2000-01-01')")
        Dim oPrincipal As New frmPrincipal
        Try
            CadastroTests.ComDialogos(Sub()
                                                Dim oSaldo = CadastroTests.Abrir(Of Medicao.UI.frmRelSaldoMedidor)(oPrincipal, oPrincipal.SaldoDeMedidoresToolStripMenuItem)
                                                oSaldo.cmbTipoMedidor.SelectedIndex = oSaldo.cmbTipoMedidor.FindStringExact("Tipo 8102")
                                                oSaldo.btPesquisar.PerformClick()
                                                ' The single row is read cell by cell and joined
                                                ' with "|".
                                                Assert.Equal("Tipo 8102|2|1|0|3", String.Join("|", oSaldo.dgvRegistros.Rows.Cast(Of DataGridViewRow).Single.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value.ToString)))
                                                oSaldo.btImprimir.PerformClick()
                                                Dim oRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Single
                                                Assert.Equal("Saldo de Medidores", oRelatorio.Text)
                                                oRelatorio.Close()
                                                oSaldo.Close()

                                                Dim oMovimentos = CadastroTests.Abrir(Of Medicao.UI.frmRelMedidoresInstaladosRetirados)(oPrincipal, oPrincipal.MedidoresLidadosDesligadosToolStripMenuItem)
                                                ' Movement index 2 is expected to list only protocol
                                                ' 8102 among the rows of this file. The "81" filter
                                                ' ignores rows that do not come from this file.
                                                oMovimentos.cmbMovimento.SelectedIndex = 2
                                                oMovimentos.btPesquisar.PerformClick()
                                                Assert.Equal("8102", String.Join("|", oMovimentos.dgvRegistros.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Protocolo").Value.ToString).Where(Function(p) p.StartsWith("81"))))
                                                oMovimentos.Close()
                                            End Sub)
        Finally
            Limpar()
            oPrincipal.Dispose()
        End Try
    End Sub

    ''' <summary>Every metering screen of the menu opens and lists its table with no error logged.</summary>
    <Fact>
    Public Sub CadaCadastroDeMedicaoAbreEListaSuaTabela()
        ' The helper's result is compared with an empty string, so any screen it names makes the
        ' test fail.
        Assert.Equal("", CadastroTests.TelasQueNaoListam(Function(p) {p.CorrenteToolStripMenuItem, p.DisjuntorToolStripMenuItem, p.FabricanteToolStripMenuItem,
                                                                             p.FormaçãoToolStripMenuItem, p.GrandezaDeMedidaToolStripMenuItem, p.IsolaçãoToolStripMenuItem,
                                                                             p.LocalDeInstalaçãoToolStripMenuItem, p.MaterialDeRamalToolStripMenuItem, p.PotênciaToolStripMenuItem,
                                                                             p.ProprietárioToolStripMenuItem, p.SituaçãoToolStripMenuItem, p.TensãoToolStripMenuItem,
                                                                             p.RamalToolStripMenuItem, p.TipoMedidorAlmoxToolStripMenuItem, p.TransformadorToolStripMenuItem,
                                                                             p.MenuCadastrosMedicao_TipoPadraoMedicao}))
    End Sub

End Class
