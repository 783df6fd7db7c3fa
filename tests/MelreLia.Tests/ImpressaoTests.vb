Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos
Imports MelreLia.Relatorio.UI

''' <summary>
''' The print functions of Relatorio.UI.modImpressao, called the way their screens call them. Rows use
''' ids and protocols in 13xxx (this file's range) and are deleted by the tests.
''' </summary>
Public Class ImpressaoTests

    ''' <summary>
    ''' Shared by every test in the class. ComMensagens clears it and its timer fills it with the
    ''' text of each message box it closes. Each test then asserts on it: empty when nothing should
    ''' have warned, or exact texts when warnings are expected.
    ''' </summary>
    Private Shared ReadOnly lstMensagens As New List(Of String)

    ''' <summary>
    ''' Deletes every row this file can write, limited to ids or protocols 13000–13999 so data
    ''' outside the range is never touched. It runs before each fixture is inserted and again after
    ''' each action, so rows left by an aborted run cannot collide with the fixed ids below.
    ''' </summary>
    Private Shared Sub Limpar()
        ' These tables are all keyed by `id`, so one statement shape covers them.
        For Each strTabela As String In {"os", "os_corte_nf", "uc", "uc_nova_ligacao", "consumidor", "reclamante", "carga", "carga_det", "laudo_tensao", "ouvidoria", "os_parcela"}
            classMySQL.Executar("DELETE FROM `" & strTabela & "` WHERE `id` BETWEEN 13000 AND 13999")
        Next
        ' These two tables have no `id` in the range; they are tied to the fixtures by
        ' `protocolo`.
        classMySQL.Executar("DELETE FROM `atendimento_comercial` WHERE `protocolo` BETWEEN 13000 AND 13999")
        classMySQL.Executar("DELETE FROM `os_reprovacao_motivo` WHERE `protocolo` BETWEEN 13000 AND 13999")
        For Each strTabela As String In {"laudo_tensao_det", "os_parcela_det", "os_parcela_nf"}
            ' Detail tables point at their parent instead. IIf picks the column name: for
            ' "laudo_tensao_det" it is `id_laudo`; for "os_parcela_det" and "os_parcela_nf" it is
            ' `id_parcela`.
            classMySQL.Executar("DELETE FROM `" & strTabela & "` WHERE `" & IIf(strTabela = "laudo_tensao_det", "id_laudo", "id_parcela") & "` BETWEEN 13000 AND 13999")
        Next
    End Sub

    ''' <summary>
    ''' Holders 13001 and 13002, unit 13001 of 13001, new-connection unit 13002 of 13002; orders 13001-1
    ''' and 13001-2 of unit 13001, order 13002-1 of the new connection (id_uc 0).
    ''' </summary>
    Private Shared Sub Cadastros()
        ' Clearing first keeps the fixed-id inserts from failing on duplicate keys left by an
        ' earlier failed run.
        Limpar()
        classMySQL.Executar("INSERT INTO `consumidor` (`id`, `nome`, `cpf_cnpj`) VALUES (13001, 'Titular 13001', '13001'), (13002, 'Titular 13002', '13002')")
        classMySQL.Executar("INSERT INTO `uc` (`id`, `id_consumidor`, `nome`, `endereco`, `bairro`, `cidade`) VALUES (13001, 13001, 'UC 13001', 'Rua 13001', 'Bairro 13001', 'Cidade 13001')")
        classMySQL.Executar("INSERT INTO `uc_nova_ligacao` (`id`, `id_consumidor`, `nome`, `endereco`) VALUES (13002, 13002, 'Nova 13002', 'Rua 13002')")
        ' Orders are keyed by id plus id_sub, so 13001-1 and 13001-2 share a protocol. Sub 2
        ' belongs to holder 13002 but sits on unit 13001; the transfer assertions rely on that
        ' pairing. The new-connection order has id_uc 0 and reaches its unit only through
        ' uc_nova_ligacao 13002.
        classMySQL.Executar("INSERT INTO `os` (`id`, `id_sub`, `id_consumidor`, `id_uc`, `uc_nova_ligacao`, `id_class_comercial`, `descr_class_comercial`, `historico`, `data`) VALUES " &
                            "(13001, 1, 13001, 13001, 0, '30.08', 'Alteração de Carga', 'Historico 13001-1', '2001-03-05 10:00:00'), " &
                            "(13001, 2, 13002, 13001, 0, '30.01.01', 'Vistoria', 'Historico 13001-2', '2001-03-05 10:00:00'), " &
                            "(13002, 1, 13002, 0, 13002, '30.01', 'Ligação Nova', 'Historico 13002-1', '2001-03-05 10:00:00')")
    End Sub

    ''' <summary>Runs pAcao and answers its message boxes, keeping their texts.</summary>
    Private Shared Sub ComMensagens(ByVal pAcao As Action)
        ' Each run starts empty, so assertions see only the messages raised by this action.
        lstMensagens.Clear()
        ' Message boxes are modal and would stop pAcao. A Windows Forms Timer ticks on the UI
        ' thread, and the modal box keeps pumping messages there, so this handler still runs every
        ' 100 ms while a box is open.
        Dim tmrDialogos As New Timer With {.Interval = 100}
        AddHandler tmrDialogos.Tick, Sub()
                                         ' The form list is copied with ToList first because
                                         ' closing forms during the loop changes
                                         ' Application.OpenForms.
                                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                             ' Only the message box form is matched, and it is
                                             ' matched by type name. Report windows stay open for
                                             ' Relatorio to read.
                                             If f.GetType.Name <> "MessageBoxForm" Then Continue For
                                             ' The box text is held in a non-public instance
                                             ' field, so it is read by reflection before the box
                                             ' is closed. If that field were missing, GetField
                                             ' would return Nothing and this line would throw
                                             ' inside the tick.
                                             lstMensagens.Add(CStr(f.GetType.GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                                             f.Close()
                                         Next
                                     End Sub
        tmrDialogos.Start()
        Try
            pAcao()
        Finally
            ' Disposing the timer in Finally stops it from closing dialogs in later tests. Limpar
            ' then removes the rows even when an assertion inside pAcao failed.
            tmrDialogos.Dispose()
            Limpar()
        End Try
    End Sub

    ''' <summary>The text of the last report window, which must carry pTitulo; the window is closed.</summary>
    Private Shared Function Relatorio(ByVal pTitulo As String) As String
        ' Last picks the window the latest print call opened. Every caller closes each window
        ' after reading it, so an earlier report is never picked by mistake. Comparing the caption
        ' confirms which report was opened.
        Dim oRelatorio = Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Last
        Assert.Equal(pTitulo, oRelatorio.Text)
        Dim strArquivo As String = IO.Path.GetTempFileName
        ' The report is exported as plain text to a temp file. The " | " patterns asserted below
        ' depend on how this export lays out the fields.
        oRelatorio.cryRpt.ExportToDisk(CrystalDecisions.Shared.ExportFormatType.Text, strArquivo)
        ' Closing the window here lets the next call's Last find the new window. It also brings
        ' the window count back to the baseline the last test compares.
        oRelatorio.Close()
        Dim strTexto As String = IO.File.ReadAllText(strArquivo)
        IO.File.Delete(strArquivo)
        Return strTexto
    End Function

    ''' <summary>
    ''' Counts open report windows. The failure test uses it to prove that no window was left
    ''' behind.
    ''' </summary>
    Private Shared Function Relatorios() As Integer
        Return Application.OpenForms.OfType(Of Apoio.UI.frmRelatorio).Count
    End Function

    <Fact>
    Public Sub OrdemETransferenciaSaemComAUnidadeOTitularEAsFaturasDoCorte()
        Cadastros()
        ' This is one cut invoice for unit 13001, the only row the cut notice can list. The 13.01
        ' value prints as "13,01" and the due date prints with a time part, as asserted further
        ' down.
        classMySQL.Executar("INSERT INTO `os_corte_nf` (`id`, `id_sub`, `id_uc`, `numero_nf`, `mesano`, `datavenc`, `valor`) VALUES (13001, 1, 13001, 13001, '03/2001', '2001-03-10', 13.01)")
        ' A real, shown form is passed as the calling screen so the test can see that the print
        ' call disposes it when the closing flag (True) is given.
        Dim oTela As New Form
        oTela.Show()
        ComMensagens(Sub()
                         ' As the load-change screen prints its order and closes.
                         modImpressao.ImprimeOS("13001", 13001, "ALTERAÇÃO DE CARGA", "30.08 - Alteração de Carga", oTela, True, "1", "uc", False, "")
                         Assert.True(oTela.IsDisposed)
                         Dim strTexto As String = Relatorio("Ordem de Serviço 13001")
                         ' The empty field between the description and the history is part of the
                         ' expected row text.
                         Assert.Contains("13001 | 1 | 30.08 | Alteração de Carga |  | Historico 13001-1 |", strTexto)
                         Assert.Contains("Titular 13001 | 13001 | 13001 | UC 13001 | Rua 13001", strTexto)
                         Assert.Contains("ALTERAÇÃO DE CARGA | 30.08 - Alteração de Carga | Protocolo: 13001-1", strTexto)
                         ' Only sub-protocol "1" is printed, even though 13001 also has sub 2.
                         Assert.DoesNotContain("13001 | 2 |", strTexto)
                         ' The screen goes on to print its protocol receipt with the closed form.
                         modImpressao.AtendimentoProtocolo(oTela, "13001", "1", "30.08", "Alteração de Carga", True, "Solicitante 13001", "13001", "Motivo: 13001", "")
                         ' The receipt takes all its fields from the arguments, including the
                         ' requester, document and reason, so no database row is needed for it.
                         Assert.Contains("13001 | 1 | 30.08 | Alteração de Carga | Solicitante 13001 | 13001 | Motivo: 13001", Relatorio("Protocolo de Atendimento 13001"))
                         ' A new connection's order finds its unit in uc_nova_ligacao.
                         modImpressao.ImprimeOS("13002", 0, "LIGAÇÃO NOVA", "30.01", Nothing, False, "1", "uc_nova_ligacao", False, "")
                         Assert.Contains("Titular 13002 | 13002 | 13002 | Nova 13002 | Rua 13002", Relatorio("Ordem de Serviço 13002"))

                         modImpressao.ImprimeOS_Aviso_Corte("13001", 13001, "Processo de Suspensão", "Obs", Nothing, False, "1", "uc", False, "")
                         strTexto = Relatorio("Aviso de Corte 13001")
                         Assert.Contains("UC 13001", strTexto)
                         ' The due date 2001-03-10 is shown as "10/03/2001 00:00:00" and 13.01 is
                         ' shown as "13,01".
                         Assert.Contains("03/2001 | 10/03/2001 00:00:00 | 13,01", strTexto)

                         ' The sketch is printed for sub 2, which has the survey classification
                         ' 30.01.01.
                         modImpressao.ImprimeCroquiOS("13001", "2", 13001, Nothing, False, "uc")
                         Assert.Contains("13001 | 2 | 30.01.01 | Vistoria", Relatorio("Croqui"))
                         ' Only the report file name in the exported text is checked for this
                         ' variant.
                         modImpressao.ImprimeCroquiOSSelritra("13001", "1", Nothing, False)
                         Assert.Contains("Relatório: RelCroquiOSSelritra", Relatorio("Croqui"))
                         modImpressao.ImprimirRegistroDeAcompanhamentoDeServicoDeTrocaDeMedidor(Nothing, 13001, "13001", "1")
                         Assert.Contains("UC 13001", Relatorio("Troca de Medidor"))
                         ' Sub 2 selects order 13001-2, so its history "Historico 13001-2" must
                         ' appear.
                         modImpressao.ImprimirReclamacao(Nothing, "13001", 2, False)
                         Assert.Contains("Historico 13001-2", Relatorio("Reclamação 13001"))

                         ' The transfer prints every order of the protocol: its new holder and the unit.
                         modImpressao.ImprimirTranseferenciaTitularidade("13001", Nothing)
                         ' The transfer lists sub 2 with its own holder, 13002, next to unit 13001
                         ' of holder 13001.
                         strTexto = Relatorio("Transferência de Titularidade")
                         Assert.Contains("13001 | 2 | 30.01.01", strTexto)
                         Assert.Contains("Titular 13002 | 13002 | 13001 | UC 13001", strTexto)
                         ' The authorization shows the unit's registered holder, 13001, not the
                         ' order's.
                         modImpressao.ImprimirAutorizacaoTransferencia(13001, "13001", Nothing)
                         Assert.Contains("Titular 13001 | 13001 | 13001 | UC 13001", Relatorio("Autorização de Transferência"))
                     End Sub)
        ' This runs after ComMensagens returns. None of the printouts above may have raised a
        ' message box.
        Assert.Empty(lstMensagens)
    End Sub

    <Fact>
    Public Sub CargaContratoEReprovacaoDaLigacaoNova()
        Cadastros()
        ' The complainant is reached through atendimento_comercial: protocol 13002 maps to
        ' reclamante 13001.
        classMySQL.Executar("INSERT INTO `reclamante` (`id`, `nome`) VALUES (13001, 'Reclamante 13001')")
        classMySQL.Executar("INSERT INTO `atendimento_comercial` (`protocolo`, `id_reclamante`) VALUES (13002, 13001)")
        ' There are three load surveys, and each is tied through exactly one non-zero key: 13001
        ' to the unit, 13002 to the holder and 13003 to the complainant. This lets each print call
        ' prove which key it used.
        classMySQL.Executar("INSERT INTO `carga` (`id`, `id_uc`, `id_consumidor`, `id_reclamante`) VALUES (13001, 13001, 0, 0), (13002, 0, 13002, 0), (13003, 0, 0, 13001)")
        ' The details share their survey's id. For example, the shower row is 2 × 5400 = 10800,
        ' printed as "10800,00".
        classMySQL.Executar("INSERT INTO `carga_det` (`id`, `descricao`, `quantidade`, `potencia_unitario`, `potencia_total`) VALUES " &
                            "(13001, 'Chuveiro 13001', 2, 5400, 10800), (13002, 'Geladeira 13002', 1, 300, 300), (13003, 'Motor 13003', 1, 1000, 1000)")
        classMySQL.Executar("INSERT INTO `os_reprovacao_motivo` (`protocolo`, `sub_protocolo`, `id_motivo`, `descricao_motivo`) VALUES (13002, 1, 13001, 'Padrão fora da norma 13001')")
        ComMensagens(Sub()
                         ' The unit's own survey (load change), the holder's and the complainant's (new connection).
                         modImpressao.ImprimeCargaInstalada("13001", "13001", "ALTERAÇÃO DE CARGA INSTALADA", "30.08 - Alteração de Carga", Nothing, False, 1, "Consumidor", "uc")
                         Dim strTexto As String = Relatorio("ALTERAÇÃO DE CARGA INSTALADA")
                         Assert.Contains("Chuveiro 13001 | 2 | 5400,00 | 10800,00", strTexto)
                         ' The unit's survey must not pick up the holder's appliance.
                         Assert.DoesNotContain("Geladeira", strTexto)
                         modImpressao.ImprimeCargaInstalada("13002", 13002, "Carga Instalada", "30.01", Nothing, False, 1, "Consumidor", "uc_nova_ligacao")
                         strTexto = Relatorio("Carga Instalada")
                         Assert.Contains("Nova 13002", strTexto)
                         Assert.Contains("Geladeira 13002 | 1 | 300,00 | 300,00", strTexto)
                         ' The "Reclamante" argument switches the lookup to the complainant of
                         ' protocol 13002. So survey 13003 is printed, and not the holder's survey
                         ' 13002.
                         modImpressao.ImprimeCargaInstalada("13002", 13002, "Carga Instalada", "30.01", Nothing, False, 1, "Reclamante", "uc_nova_ligacao")
                         strTexto = Relatorio("Carga Instalada")
                         Assert.Contains("Motor 13003", strTexto)
                         Assert.DoesNotContain("Geladeira", strTexto)

                         modImpressao.ImprimirContratoNovaLigacao(Nothing, False, 13002, "uc_nova_ligacao", "consumidor")
                         ' This is a regular expression. ".*" skips whatever columns lie between
                         ' the address and the holder's name.
                         Assert.Matches("13002 \| 13002 \| Nova 13002 \| Rua 13002 .*\| Titular 13002", Relatorio("Contrato de Nova Ligação"))
                         modImpressao.ImprimeReprovacaoVistoriaNovaLigacao("13002", 13002, "", "Formulário de Vistoria de Unidade Consumidora", Nothing, False, 1, "uc_nova_ligacao")
                         strTexto = Relatorio("Formulário de Vistoria de Unidade Consumidora")
                         Assert.Contains("Nova 13002", strTexto)
                         ' The rejection reason comes from os_reprovacao_motivo for protocol
                         ' 13002, sub 1, and is shown as its reason id followed by its
                         ' description.
                         Assert.Contains("13001 | Padrão fora da norma 13001", strTexto)
                     End Sub)
        Assert.Empty(lstMensagens)
    End Sub

    <Fact>
    Public Sub LaudoOuvidoriaParcelamentoESuspensoes()
        Cadastros()
        ' The request dates use NOW() because no assertion reads them. The report checks only the
        ' id, protocol and sub.
        classMySQL.Executar("INSERT INTO `laudo_tensao` (`id`, `protocolo`, `protocolo_sub`, `id_uc`, `nome_uc`, `data_solicitacao`, `data`, `data_inicial`, `data_final`, `leitura`, `intervalo`) VALUES (13001, 13001, 1, 13001, 'UC 13001', NOW(), NOW(), '2001-03-01', '2001-03-08', 1008, 10)")
        classMySQL.Executar("INSERT INTO `laudo_tensao_det` (`id_laudo`, `descricao`, `intervalo`, `leitura`) VALUES (13001, 'Adequada 13001', 10, 1000)")
        classMySQL.Executar("INSERT INTO `ouvidoria` (`id`, `protocolo`, `nome_consumidor`, `relato`) VALUES (13001, 13001, 'Titular 13001', 'Relato 13001')")
        ' The installment plan has 2 installments totalling 100, out of a debt of 120. The details
        ' below split the plan into 50 + 50.
        classMySQL.Executar("INSERT INTO `os_parcela` (`id`, `protocolo`, `sub_protocolo`, `id_uc`, `zlc`, `quantidade_parcelas`, `valor_parcelado`, `valor_total_divida`) VALUES (13001, 13001, 1, 13001, '13013013001', 2, 100, 120)")
        classMySQL.Executar("INSERT INTO `os_parcela_det` (`id_parcela`, `numero_parcela`, `valor`) VALUES (13001, 1, 50), (13001, 2, 50)")
        classMySQL.Executar("INSERT INTO `os_parcela_nf` (`id_parcela`, `id_uc`, `numero_nf`, `mesano`, `valor`) VALUES (13001, 13001, 13001, '03/2001', 120)")
        ComMensagens(Sub()
                         ' The voltage report is printed through its own screen's button, not
                         ' through modImpressao. The screen is closed after its report is read.
                         Dim frmLaudo As New frmReclamacaoTensaoFornecLaudo(13001, 1)
                         frmLaudo.Show()
                         frmLaudo.btImprimir.PerformClick()
                         Dim strTexto As String = Relatorio("Laudo de Tensão 13001")
                         Assert.Contains("13001 | 13001 | 1 |", strTexto)
                         Assert.Contains("Adequada 13001 | 10 | 1000", strTexto)
                         frmLaudo.Close()

                         modImpressao.ImprimirReclamacaoOuvidoria(Nothing, 13001L, False)
                         Assert.Contains("Titular 13001", Relatorio("Reclamação de Ouvidoria"))

                         modImpressao.ImprimirConclusaoParcelamento(Nothing, 13001, False)
                         strTexto = Relatorio("Conclusão de Parcelamento de Dívidas")
                         ' This classification label is not in any inserted row; it is produced by
                         ' the print call itself.
                         Assert.Contains("30.12.09 - Parcelamento de Dívidas | Protocolo: 13001-1", strTexto)
                         ' The empty field after the zlc value is part of the expected row. The
                         ' remaining fields are the 120 debt, the 100 plan and 2 installments.
                         Assert.Contains("13001 | 1 | 13001 | 13013013001 |  | 120,00 | 100,00 | 2 |", strTexto)
                         Assert.Contains("13001 | 03/2001 | 120,00", strTexto)
                         Assert.Contains("2 | 50,00", strTexto)

                         ' The orders screen hands its own query; the automatic suspension screen its grid's rows.
                         modImpressao.ImprimirSuspensoesAbertas("SELECT `id` AS `Protocolo`, `historico` FROM `os` WHERE `id` = 13001 ORDER BY `id_sub`", Nothing, False)
                         Assert.Contains("13001 | Historico 13001-2", Relatorio("Suspensões em Aberto"))
                         ' ExecutarParametros builds a one-row table from the two literal values,
                         ' named like the grid's columns UC and Rota.
                         modImpressao.ImprimirSuspensoesAutomaticas(classMySQL.ExecutarParametros("SELECT ? AS `UC`, ? AS `Rota`", "13001", "1301"), Nothing, False)
                         Assert.Contains("13001 | 1301", Relatorio("Suspensões Automáticas"))
                     End Sub)
        Assert.Empty(lstMensagens)
    End Sub

    <Fact>
    Public Sub SemLinhaSemArquivoOuSemImpressoraAvisaENaoAbreRelatorio()
        Cadastros()
        ' The main form is created but not shown. Clicking its menu items still runs their
        ' handlers.
        Dim oPrincipal As New frmPrincipal
        ' This is the path of the report file that is hidden further down to force the
        ' missing-file message.
        Dim strRelatorio As String = IO.Path.Combine(Global.MelreLia.My.Application.Info.DirectoryPath, "rel", "RelReclamacao.rpt")
        ' This baseline lets the final assertion prove that none of these calls left a report
        ' window open.
        Dim intAntes As Integer = Relatorios()
        ComMensagens(Sub()
                         ' The maintenance menu prints fixed protocols that have no rows here.
                         oPrincipal.ImprimirAcompanhamentoDeTrocaDeMedidorToolStripMenuItem.PerformClick()
                         oPrincipal.mnuImprimirOS.PerformClick()
                         modImpressao.ImprimirReclamacaoOuvidoria(Nothing, 13999, False)
                         ' Each of the three calls finds no rows and shows one identical warning,
                         ' in call order.
                         Assert.Equal({"Sem registros para imprimir!", "Sem registros para imprimir!", "Sem registros para imprimir!"}, lstMensagens.ToArray)

                         lstMensagens.Clear()
                         ' Renaming the .rpt file makes it impossible to find. Finally renames it
                         ' back even if the print throws; otherwise every later test that prints
                         ' this report would fail.
                         IO.File.Move(strRelatorio, strRelatorio & ".q")
                         Try
                             modImpressao.ImprimirReclamacao(Nothing, "13001", 1, False)
                         Finally
                             IO.File.Move(strRelatorio & ".q", strRelatorio)
                         End Try
                         ' Single also proves that exactly one message was raised.
                         Assert.Equal("Não foi possível localizar o arquivo `RelReclamacao.rpt`!", lstMensagens.Single)

                         ' The orders screen prints straight on the printer it chose; this machine has none.
                         lstMensagens.Clear()
                         ' True plus a printer name sends the order straight to that printer. The
                         ' print fails and shows one message beginning "Erro ao imprimir!".
                         modImpressao.ImprimeOS("13001", 13001, "Processo de Suspensão por Inadimplemento", "Obs", Nothing, False, "1", "uc", True, "Impressora 13001")
                         Assert.StartsWith("Erro ao imprimir!", lstMensagens.Single)
                     End Sub)
        ' The main form is disposed only after ComMensagens has closed every dialog.
        oPrincipal.Dispose()
        Assert.Equal(intAntes, Relatorios())
    End Sub

End Class
