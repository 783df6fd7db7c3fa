Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' Os botões "Arruma Matricula" (frmConsumidorDePara) e "medidores vs uc" (frmMedidorDivergente) da
''' tela de testes, sobre linhas com ids 12500-12999. Needs db/load.sh.
''' </summary>
Public Class DeParaDivergenteTests

    Private Shared Sub Executar(ByVal pSQL As String)
        FerramentasTests.Executar(pSQL)
    End Sub

    Private Shared Function Valor(ByVal pSQL As String) As Object
        Return FerramentasTests.Valor(pSQL)
    End Function

    ''' <summary>
    ''' Removes ids 12500 to 12503 from every table that CriarHomonimos writes, in both the program
    ''' schema and the billing schema. This range covers the pairs of both consumer tests. It runs
    ''' before each test, so leftovers from a failed run cannot collide with the new inserts. It
    ''' runs again in Finally, so the next test starts clean.
    ''' </summary>
    Private Shared Sub ApagarConsumidores()
        Executar("DELETE FROM `consumidor` WHERE `id` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `uc` WHERE `id` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `carga` WHERE `id_uc` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `eleicao_local` WHERE `id_consumidor` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `fatwin`.`consum` WHERE `consreg` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `fatwin`.`taxas` WHERE `unid_id` BETWEEN 12500 AND 12503")
        Executar("DELETE FROM `fatwin`.`hist_cons` WHERE `cons_id` BETWEEN 12500 AND 12503")
    End Sub

    ''' <summary>Dois homônimos com matrícula (De e Para) e as linhas que apontam para eles.</summary>
    Private Shared Sub CriarHomonimos(ByVal pDe As Integer, ByVal pPara As Integer, ByVal pConsRegPara As Integer)
        ' Both consumers get the same name and cpf_cnpj, both taken from pDe, which makes them
        ' homonyms. They differ only in id, matricula and consreg_fatwin. Passing pConsRegPara
        ' equal to pDe makes both point at the same billing consumer.
        Executar("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `matricula`, `consreg_fatwin`) VALUES (" & pDe & ", 'PARTN2 HOMONIMO " & pDe & "', '" & pDe & "', " & pDe & ", '" & pDe & "'), (" & pPara & ", 'PARTN2 HOMONIMO " & pDe & "', '" & pDe & "', " & pPara & ", '" & pConsRegPara & "')")
        ' Only De gets a unit, a fee and a history row, so the expected counts afterwards tell
        ' whether those rows moved to Para or stayed.
        Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`) VALUES (" & pDe & ", " & pDe & ", 'PARTN2 UC')")
        Executar("INSERT INTO `carga` (`id_consumidor`, `id_uc`) VALUES (" & pDe & ", " & pDe & "), (" & pPara & ", " & pPara & ")")
        Executar("INSERT INTO `eleicao_local` (`id_consumidor`, `local`) VALUES (" & pDe & ", 'LOCAL DE'), (" & pPara & ", 'LOCAL PARA')")
        ' With IGNORE, a duplicate-key error is skipped instead of failing the statement. This
        ' matters when pConsRegPara equals pDe and both tuples carry the same consreg.
        Executar("INSERT IGNORE INTO `fatwin`.`consum` (`consreg`, `nome`) VALUES (" & pDe & ", 'PARTN2'), (" & pConsRegPara & ", 'PARTN2')")
        Executar("INSERT INTO `fatwin`.`taxas` (`cons_id`, `unid_id`) VALUES (" & pDe & ", " & pDe & ")")
        Executar("INSERT INTO `fatwin`.`hist_cons` (`cons_id`) VALUES (" & pDe & ")")
    End Sub

    ''' <summary>Digita o código e sai da caixa, como o usuário faz.</summary>
    Private Shared Sub Informar(ByVal pCaixa As TextBox, ByVal pTexto As String)
        pCaixa.Text = pTexto
        ' Setting Text alone raises no LostFocus. The protected Control.OnLostFocus is invoked
        ' through reflection so the form's leave-the-box handler runs, as it would when the user
        ' tabs out.
        GetType(Control).GetMethod("OnLostFocus", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pCaixa, {EventArgs.Empty})
    End Sub

    Private Shared Function Tabelas(ByVal pGrade As DataGridView) As String
        ' Joins each grid row as "table count", comma-separated and in grid order, for example
        ' "carga 1,uc 1".
        Return String.Join(",", pGrade.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("tabela").Value & " " & r.Cells("qtde").Value))
    End Function

    <Fact>
    Public Sub ConsumidorDePara_DaTelaDeTestesPassaAsLinhasDoDeParaOPara()
        ApagarConsumidores()
        ' Para's consreg is 12501, not De's 12500, so the billing-schema rows are expected to
        ' follow Para.
        CriarHomonimos(12500, 12501, 12501)
        Dim frmTeste As New frmTestes
        ' The test screen must be shown, because PerformClick only raises Click on a button that
        ' can be selected, which requires it to be visible.
        frmTeste.Show()
        Try
            frmTeste.btnArrumaMatricula.PerformClick()
            ' Single fails the test unless the click opened exactly one transfer form.
            Dim frm As frmConsumidorDePara = Application.OpenForms.OfType(Of frmConsumidorDePara).Single
            ' Filtering by the homonym name ignores any other homonyms in the loaded data. The ids
            ' come out in the grid's row order.
            Assert.Equal("12500,12501", String.Join(",", frm.dgvHomonimos.Rows.Cast(Of DataGridViewRow).Where(Function(r) r.Cells("nome").Value = "PARTN2 HOMONIMO 12500").Select(Function(r) r.Cells("id").Value)))
            ' ResponderMensagens returns the text of every message box shown during the action,
            ' each followed by "|". An empty string means typing both codes raised no message.
            Assert.Equal("", FerramentasTests.ResponderMensagens(Sub()
                                                                      Informar(frm.txtConsumidorDe, "12500")
                                                                      Informar(frm.txtConsumidorPara, "12501")
                                                                  End Sub))
            ' The first grid lists De's program tables and the second its billing tables; every
            ' table holds exactly the one row CriarHomonimos wrote.
            Assert.Equal("carga 1,eleicao_local 1,uc 1,consumidor 1|hist_cons 1,taxas 1,consum 1", Tabelas(frm.dgvTabelasDe) & "|" & Tabelas(frm.dgvFatWinDe))
            ' One confirmation message and nothing else: the transfer asked no further question.
            Assert.Equal("Transferido com sucesso.|", FerramentasTests.ResponderMensagens(Sub() frm.btnConsumidorDePara.PerformClick()))
            ' A carga (tabela com unidade) passa ao Para; o local de votação do De some, porque o Para já tem um;
            ' no FatWin, o histórico (hist_cons) do De some com o consumidor.
            Assert.Equal("2|LOCAL PARA|12501|0|12501|0|0", Valor("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM `carga` WHERE `id_consumidor` = 12501), (SELECT GROUP_CONCAT(`local`) FROM `eleicao_local` WHERE `id_consumidor` IN (12500, 12501)), " &
                                                                 "(SELECT `id_consumidor` FROM `uc` WHERE `id` = 12500), (SELECT COUNT(*) FROM `consumidor` WHERE `id` = 12500), " &
                                                                 "(SELECT `cons_id` FROM `fatwin`.`taxas` WHERE `unid_id` = 12500), (SELECT COUNT(*) FROM `fatwin`.`hist_cons` WHERE `cons_id` IN (12500, 12501)), (SELECT COUNT(*) FROM `fatwin`.`consum` WHERE `consreg` = 12500))"))
            frm.Close()
        Finally
            frmTeste.Close()
            ApagarConsumidores()
        End Try
    End Sub

    <Fact>
    Public Sub ConsumidorDePara_CodigoNaoNumericoNaoCarregaEFatWinIgualFicaComoEsta()
        ApagarConsumidores()
        ' Passing 12502 as Para's consreg makes both consumers share one billing consumer.
        CriarHomonimos(12502, 12503, 12502)
        Dim frmDono As New Form
        Dim frm As New frmConsumidorDePara
        ' The form is opened directly with a bare owner form instead of through the test screen.
        frm.Show(frmDono)
        Try
            Informar(frm.txtConsumidorDe, "12502A")
            ' A code with a letter loads nothing: the consreg box stays empty and the table grid
            ' has zero rows.
            Assert.Equal("|0", frm.txtConsRegDe.Text & "|" & frm.dgvTabelasDe.Rows.Count)
            Informar(frm.txtConsumidorDe, "12502")
            ' O mesmo consumidor nos dois lados é recusado, sem apagar nada dele.
            Informar(frm.txtConsumidorPara, "12502")
            Assert.Equal("Informe consumidores válidos e diferentes.|", FerramentasTests.ResponderMensagens(Sub() frm.btnConsumidorDePara.PerformClick()))
            ' After the refusal, consumer 12502 still exists and its unit still points to it.
            Assert.Equal("1|12502", Valor("SELECT CONCAT_WS('|', (SELECT COUNT(*) FROM `consumidor` WHERE `id` = 12502), (SELECT `id_consumidor` FROM `uc` WHERE `id` = 12502))"))
            Informar(frm.txtConsumidorPara, "12503")
            ' With distinct codes the transfer goes through even though both sides share consreg
            ' 12502.
            Assert.Equal("Transferido com sucesso.|", FerramentasTests.ResponderMensagens(Sub() frm.btnConsumidorDePara.PerformClick()))
            ' Os dois têm o mesmo consumidor no FatWin: só as tabelas do programa mudam.
            Assert.Equal("12503|12502|12502|1", Valor("SELECT CONCAT_WS('|', (SELECT `id_consumidor` FROM `uc` WHERE `id` = 12502), (SELECT `cons_id` FROM `fatwin`.`taxas` WHERE `unid_id` = 12502), " &
                                                   "(SELECT `cons_id` FROM `fatwin`.`hist_cons` WHERE `cons_id` IN (12502, 12503)), (SELECT COUNT(*) FROM `fatwin`.`consum` WHERE `consreg` = 12502))"))
        Finally
            frm.Close()
            frmDono.Dispose()
            ApagarConsumidores()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the divergence rows by found-meter id across the whole 12500-12999 range, which
    ''' includes 12999, the id the test probes. It then deletes the two meters from the measurement
    ''' database named by classPrincipal.strBD_Medicao.
    ''' </summary>
    Private Shared Sub ApagarMedidores()
        Executar("DELETE FROM `medidor_divergente` WHERE `id_medidor_encontrado` BETWEEN 12500 AND 12999")
        Executar("DELETE FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` IN (12500, 12501)")
    End Sub

    <Fact>
    Public Sub MedidorDivergente_DaTelaDeTestesGravaOMedidorEncontrado()
        ApagarMedidores()
        ' Meter 12500 has situacao 'V' and 12501 has 'I'. LocalizarMedidor later reports 12501 as
        ' not located, so a row that exists but has situacao 'I' is not accepted.
        Executar("INSERT INTO `" & classPrincipal.strBD_Medicao & "`.`medidor` (`id`, `numero`, `modelo`, `situacao`) VALUES (12500, 'PN2-12500', 'MODELO N2', 'V'), (12501, 'PN2-12501', 'MODELO N2', 'I')")
        Dim frmTeste As New frmTestes
        frmTeste.Show()
        Try
            frmTeste.btnMedidoresUnidadesConsumidoras.PerformClick()
            Dim frm As frmMedidorDivergente = Application.OpenForms.OfType(Of frmMedidorDivergente).Single
            ' Saving an empty form first asks for confirmation, then lists the required field that
            ' is missing.
            Assert.Equal("Deseja Salvar os dados atuais?|Informe os campos obrigatórios:" & vbNewLine & "- txtCodigoMedidor|", FerramentasTests.ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            ' O botão de pesquisa abre a lista de medidores; a linha escolhida chega por LocalizarMedidor.
            frm.btPesqMedidor.PerformClick()
            ' The search button opens the list as a form owned by frm; closing it puts the test
            ' back on the divergence form.
            frm.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single.Close()
            ' 12999 has no row, while 12501 exists but is refused. Both give the same message.
            Assert.Equal("O medidor '12999' não foi localizado!|O medidor '12501' não foi localizado!|", FerramentasTests.ResponderMensagens(Sub()
                                                                                                                                              frm.LocalizarMedidor(12999)
                                                                                                                                              frm.LocalizarMedidor(12501)
                                                                                                                                          End Sub))
            ' The accepted meter loads without any message and fills the code, number and model
            ' boxes.
            Assert.Equal("", FerramentasTests.ResponderMensagens(Sub() frm.LocalizarMedidor(12500)))
            Assert.Equal("12500|PN2-12500|MODELO N2", frm.txtCodigoMedidor.Text & "|" & frm.txtNrMedidor.Text & "|" & frm.txtModelo.Text)
            frm.txtObs.Text = "Encontrado no local"
            ' Gravar de novo troca a linha do mesmo protocolo e unidade.
            FerramentasTests.ResponderMensagens(Sub() frm.btSalvar.PerformClick())
            ' The second save must replace the first row, not add one; the COUNT(*) of 1 below
            ' checks this.
            FerramentasTests.ResponderMensagens(Sub() frm.btSalvar.PerformClick())
            ' Um código digitado que não é número é recusado e a linha gravada fica.
            frm.txtCodigoMedidor.Text = "12500A"
            ' The confirmation is still shown before the numeric check refuses the code.
            Assert.Equal("Deseja Salvar os dados atuais?|O código do medidor deve ser numérico.|", FerramentasTests.ResponderMensagens(Sub() frm.btSalvar.PerformClick()))
            ' The protocol, sub-protocol and unit come from the context the test screen opened the
            ' form with. COUNT(*) = 1 proves that the two saves and the refused one left a single
            ' row.
            Assert.Equal("20130815163134|2|4201|12500|Encontrado no local|1", Valor("SELECT CONCAT_WS('|', `protocolo`, `sub_protocolo`, `id_uc`, `id_medidor_encontrado`, `observacao`, COUNT(*)) FROM `medidor_divergente` WHERE `id_medidor_encontrado` = 12500"))
            frm.Close()
        Finally
            frmTeste.Close()
            ApagarMedidores()
        End Try
    End Sub

End Class
