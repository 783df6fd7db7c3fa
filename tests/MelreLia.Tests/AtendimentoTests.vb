Imports System.Windows.Forms
Imports Xunit
Imports MelreLia
Imports Modulos

''' <summary>
''' The customer service screen on MariaDB, on rows 1001-1002: consumer 1001 with units 1001 (vital,
''' in debt through the billing invoice 1001) and 1002; consumer 1002 without a unit.
''' </summary>
Public Class AtendimentoTests
    Implements IDisposable

    ''' <summary>
    ''' A Windows Forms timer only ticks through a running message loop. It therefore fires while a
    ''' modal box or dialog opened by a PerformClick is pumping messages, and its handler answers
    ''' that box so the click can return.
    ''' </summary>
    Private ReadOnly tmrMensagens As New Timer With {.Interval = 50}
    ''' <summary>The message boxes shown so far; the button whose text starts with strResposta is pressed, else the box is closed.</summary>
    Private intMensagens As Integer = 0
    ''' <summary>
    ''' With this empty, no button matches and each box is just closed. A test sets "Yes" before a
    ''' step that must be confirmed, and the value stays for the rest of that test.
    ''' </summary>
    Private strResposta As String = ""
    ''' <summary>The reason typed in the benefit deactivation dialog; after the first try it becomes a filled one.</summary>
    Private strMotivo As String = " "

    Public Sub New()
        ' xUnit builds a new instance for each test, so these rows go in before every test and
        ' Dispose removes them after it. INSERT IGNORE lets a run start even when an interrupted
        ' run left rows with these ids.
        classMySQL.Executar("INSERT IGNORE INTO `consumidor` (`id`, `nome`, `cpf_cnpj`, `tipo_pessoa`, `consreg_fatwin`) VALUES (1001, 'MARIA TESTE PARTE D', '123.456.789-09', 'F', '1001'), (1002, 'JOSE SEM UNIDADE PARTE D', '98765432100', 'F', '1002')")
        classMySQL.Executar("INSERT IGNORE INTO `uc` (`id`, `id_consumidor`, `nome`, `zlc`, `regiao`, `situacao`, `aparelho_saude`) VALUES (1001, 1001, 'MARIA TESTE PARTE D', '00101000001', 'U', 'L', '1'), (1002, 1001, 'MARIA TESTE PARTE D - SITIO', '00101000002', 'R', 'C', '0')")
        ' The billing rows live in the schema named by classPrincipal.strBD_FatWin. consreg 1001
        ' matches consreg_fatwin of consumer 1001, and nf 1001 ties unit 1001 to that consumer
        ' with an empty flgst.
        classMySQL.Executar("INSERT IGNORE INTO `" & classPrincipal.strBD_FatWin & "`.`consum` (`consreg`, `nome`) VALUES (1001, 'MARIA TESTE PARTE D')")
        classMySQL.Executar("INSERT IGNORE INTO `" & classPrincipal.strBD_FatWin & "`.`nf` (`id`, `unid_id`, `cons_id`, `flgst`, `datavenc`) VALUES (1001, 1001, 1001, '', '2026-01-10')")
        AddHandler tmrMensagens.Tick, Sub()
                                          ' The forms are copied with ToList first, because
                                          ' pressing or closing a box changes
                                          ' Application.OpenForms while it is being walked.
                                          For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                              If TypeOf f Is frmBeneficios_Motivo_Desativacao AndAlso f.Visible Then
                                                  ' The first dialog gets the single-space reason and
                                                  ' any later dialog gets the filled reason, which is
                                                  ' the one the NIS test expects stored.
                                                  CType(f, frmBeneficios_Motivo_Desativacao).txtMotivoDesativacao.Text = strMotivo
                                                  strMotivo = "MUDOU DE ENDERECO"
                                                  ' The click is queued with BeginInvoke so it runs
                                                  ' after this handler returns, not inside the tick.
                                                  f.BeginInvoke(New Action(AddressOf CType(f, frmBeneficios_Motivo_Desativacao).btnConfirmar.PerformClick))
                                              End If
                                              ' Message boxes have no public form type, so they
                                              ' are recognised by the runtime's internal type
                                              ' name.
                                              If f.GetType.Name <> "MessageBoxForm" Then Continue For
                                              intMensagens += 1
                                              ' The mnemonic & is removed before comparing, so
                                              ' "Yes" matches "&Yes".
                                              Dim btResposta As Button = f.Controls.OfType(Of Button).FirstOrDefault(Function(b) strResposta <> "" AndAlso b.Text.Replace("&", "").StartsWith(strResposta))
                                              If btResposta IsNot Nothing Then btResposta.PerformClick() Else f.Close()
                                          Next
                                      End Sub
        tmrMensagens.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timer goes first so no tick runs against forms being disposed. Every form still
        ' open, owned dialogs included, is disposed before the rows are deleted.
        tmrMensagens.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        ' Whole protocols go, including their rows without a consumer id, chosen by the test
        ' consumers or by the test requester's name. The inner select sits in the derived table p
        ' because MariaDB refuses a DELETE whose subquery reads the same table directly.
        classMySQL.Executar("DELETE FROM `atendimento_comercial` WHERE `protocolo` IN (SELECT * FROM (SELECT `protocolo` FROM `atendimento_comercial` WHERE `id_consumidor` IN (1001, 1002) OR `nome_reclamante` = 'RECLAMANTE PARTE D') `p`)")
        ' Rows that refer to units or consumers are deleted before the uc and consumidor rows.
        classMySQL.Executar("DELETE FROM `os_historico` WHERE `id_consumidor` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `os` WHERE `id_consumidor` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `consumidor_nis` WHERE `id_consumidor` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `registro_entrega` WHERE `id_uc` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `reclamante` WHERE `nome` = 'RECLAMANTE PARTE D'")
        classMySQL.Executar("DELETE FROM `logra_rua` WHERE `id` = 1001")
        classMySQL.Executar("DELETE FROM `uc` WHERE `id` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `consumidor` WHERE `id` IN (1001, 1002)")
        classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`nf` WHERE `id` = 1001")
        classMySQL.Executar("DELETE FROM `" & classPrincipal.strBD_FatWin & "`.`consum` WHERE `consreg` = 1001")
        classMySQL.Executar("DELETE FROM `caminho_html_informacao` WHERE `id` IN (1001, 1002)")
    End Sub

    ''' <summary>The screen as the main menu opens it, with consumer pIdConsumidor and unit pIdUc chosen from the search.</summary>
    Private Shared Function AbrirComConsumidor(ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer) As frmAtendimentoComercial
        Dim frmAtend As New frmAtendimentoComercial
        frmAtend.Show()
        ' A unit id above zero searches by unit, otherwise by consumer. SelecionarResultado then
        ' loads the found row into the screen.
        If pIdUc > 0 Then frmAtend.Pesquisar(pIdUc, "`id_uc`", True) Else frmAtend.Pesquisar(pIdConsumidor, "`id_consumidor`", True)
        frmAtend.SelecionarResultado()
        Return frmAtend
    End Function

    Private Shared Function Valor(ByVal pSQL As String) As String
        Dim rs As New ADODB.Recordset
        classMySQL.Consultar(pSQL, rs)
        ' Both "no row" and a NULL value give "", since Convert.ToString of DBNull is empty.
        Return If(rs.EOF, "", Convert.ToString(rs.Fields(0).Value))
    End Function

    <Fact>
    Public Sub PesquisaEEscolhaPreenchemConsumidorUnidadeEAvisos()
        Dim frmAtend As New frmAtendimentoComercial
        frmAtend.Show()
        frmAtend.btPesquisar.PerformClick()
        ' A search with no criteria typed shows exactly one message box.
        Assert.Equal(1, intMensagens)

        frmAtend.txtCriterios.Text = "parte d"
        frmAtend.btPesquisar.PerformClick()
        ' Three rows: consumer 1001 once for each of its two units, and consumer 1002 once without
        ' a unit.
        Assert.Equal("Resultado da Pesquisa (3 registros encontrados)", frmAtend.GroupBox2.Text)
        ' With the filter at index 8, "sitio" leaves one row, and selecting it loads unit 1002.
        frmAtend.cmbFiltrarPor.SelectedIndex = 8
        frmAtend.txtCriterios.Text = "sitio"
        frmAtend.btPesquisar.PerformClick()
        Assert.Equal("Resultado da Pesquisa (1 registro encontrado)", frmAtend.GroupBox2.Text)

        frmAtend.SelecionarResultado()
        ' The ZLC 00101000002 of unit 1002 is shown split into 3, 2 and 6 digits: 001.01.000002.
        Assert.Equal("MARIA TESTE PARTE D|1002|MARIA TESTE PARTE D - SITIO|C|001.01.000002", frmAtend.txtNomeConsumidor.Text & "|" & frmAtend.txtCodigoUc.Text & "|" & frmAtend.txtNomeUc.Text & "|" & frmAtend.txtSitucaoUc.Text & "|" & frmAtend.txtZlc.Text)
        ' The vital-device warning shows although unit 1002 has aparelho_saude '0'. The consumer's
        ' other unit, 1001, has '1'.
        Assert.Equal("True|True|False", frmAtend.lblMsg.Visible & "|" & frmAtend.lblMsg_Vital.Visible & "|" & frmAtend.lblMsg_Parcelamento.Visible)

        frmAtend.Dispose()
        frmAtend = AbrirComConsumidor(1002, 0)
        Assert.Equal("JOSE SEM UNIDADE PARTE D||False|False", frmAtend.txtNomeConsumidor.Text & "|" & frmAtend.txtCodigoUc.Text & "|" & frmAtend.lblMsg.Visible & "|" & frmAtend.lblMsg_Vital.Visible)
    End Sub

    <Fact>
    Public Sub AtendimentoGravaOProtocoloEFechaSoDepoisDeFinalizado()
        Dim frmAtend As New frmAtendimentoComercial
        frmAtend.Show()
        frmAtend.btIniciarAtendimento.PerformClick()
        ' Starting with no consumer chosen gives no protocol, leaves the bottom menu disabled and
        ' shows one box.
        Assert.Equal("|False|1", frmAtend.txtProtocolo.Text & "|" & frmAtend.tsMenuInferior.Enabled & "|" & intMensagens)
        frmAtend.Dispose()

        frmAtend = AbrirComConsumidor(1001, 1001)
        frmAtend.btIniciarAtendimento.PerformClick()
        Dim strProtocolo As String = frmAtend.txtProtocolo.Text
        ' The protocol is 14 digits. It is also the id of the service orders checked in the menu
        ' tests.
        Assert.Matches("^\d{14}$", strProtocolo)
        Assert.True(frmAtend.tsMenuInferior.Enabled)
        Assert.Equal("I|1001|1001", Valor("SELECT CONCAT(`evento`, '|', `id_consumidor`, '|', `id_uc`) FROM `atendimento_comercial` WHERE `protocolo` = " & strProtocolo))

        ' With strResposta empty the box is just closed and the form survives. Answering Yes on
        ' the second Close lets it close, and a shown modeless form is disposed on Close.
        frmAtend.Close()
        Assert.False(frmAtend.IsDisposed)
        strResposta = "Yes"
        frmAtend.Close()
        Assert.True(frmAtend.IsDisposed)
        Assert.Equal("I1F2", Valor("SELECT GROUP_CONCAT(`evento`, `sub_protocolo` ORDER BY `sub_protocolo` SEPARATOR '') FROM `atendimento_comercial` WHERE `protocolo` = " & strProtocolo))
    End Sub

    <Fact>
    Public Sub NovoReclamanteEGravadoAoIniciar()
        Dim frmAtend As New frmAtendimentoComercial
        frmAtend.Show()
        frmAtend.btNovoReclamante.PerformClick()
        ' A new requester makes the name editable, and starting with the name still empty creates
        ' no protocol.
        Assert.False(frmAtend.txtNomeConsumidor.ReadOnly)
        frmAtend.btIniciarAtendimento.PerformClick()
        Assert.Equal("", frmAtend.txtProtocolo.Text)
        ' Dispose finds the reclamante row and this protocol's rows by this name.
        frmAtend.txtNomeConsumidor.Text = "RECLAMANTE PARTE D"
        classMySQL.Executar("INSERT IGNORE INTO `logra_rua` (`id`, `descricao`, `cep`, `descricao_municipio`) VALUES (1001, 'RUA PARTE D', '02000-000', 'SAO PAULO')")
        frmAtend.btLocalizaEndereco.PerformClick()
        ' The address search opens as a form owned by the screen, and Single also asserts that
        ' exactly one is open.
        Dim frmPesquisa As Apoio.UI.frmPesquisaSimples = frmAtend.OwnedForms.OfType(Of Apoio.UI.frmPesquisaSimples).Single
        frmPesquisa.txtCriterios.Text = "rua parte d"
        frmPesquisa.btPesquisar.PerformClick()
        frmPesquisa.RetornarResultado()
        Assert.Equal("RUA PARTE D|SAO PAULO", frmAtend.txtEnderecoC.Text & "|" & frmAtend.txtMunicipioC.Text)
        frmAtend.btIniciarAtendimento.PerformClick()
        ' Starting saves the requester with the chosen street and stores its id on the protocol
        ' row.
        Assert.Equal(Valor("SELECT `id` FROM `reclamante` WHERE `nome` = 'RECLAMANTE PARTE D' AND `endereco` = 'RUA PARTE D'"), Valor("SELECT `id_reclamante` FROM `atendimento_comercial` WHERE `protocolo` = " & frmAtend.txtProtocolo.Text))
        Assert.True(frmAtend.txtNomeConsumidor.ReadOnly)
        frmAtend.btFinalizarAtendimento.PerformClick()
    End Sub

    <Fact>
    Public Sub MenusRegistramAOrdemOuAbremATelaDoServico()
        Dim frmAtend As frmAtendimentoComercial = AbrirComConsumidor(1001, 1001)
        frmAtend.btIniciarAtendimento.PerformClick()
        Dim strProtocolo As String = frmAtend.txtProtocolo.Text

        frmAtend.mnuReclamacao2001.PerformClick()
        ' A requester name longer than its column fails the save, and the transaction it opened is rolled back.
        Dim frmEdit As frmReclamacaoEdit = frmAtend.OwnedForms.OfType(Of frmReclamacaoEdit).Single
        frmEdit.txtReclamacao.Text = "RELATO PARTE D"
        frmEdit.txtMediacao.Text = "MEDIACAO PARTE D"
        frmEdit.txtComunicacaoAcao.Text = "ACAO PARTE D"
        frmEdit.txtSolicitante.Text = New String("S"c, 200)
        frmEdit.btSalvar.PerformClick()
        Assert.Equal("0", Valor("SELECT @@in_transaction"))
        frmAtend.mnuUrgenciaEmergencia20002.PerformClick()
        ' The order's id is the protocol. Sub 1 (20.01) is still there although the complaint's
        ' save failed above, and sub 2 (200.02) follows from the second menu, both on unit 1001.
        Assert.Equal("1:20.01:1001,2:200.02:1001", Valor("SELECT GROUP_CONCAT(`id_sub`, ':', `id_class_comercial`, ':', `id_uc` ORDER BY `id_sub`) FROM `os` WHERE `id` = " & strProtocolo))
        Assert.Equal("Fio Partido", Valor("SELECT `historico` FROM `os_historico` WHERE `id_atendimento` = " & strProtocolo & " AND `id_sub` = 2"))

        frmAtend.mnuOutros90.PerformClick()
        Assert.Equal("90|Antecipação Parcelamento", Valor("SELECT CONCAT(`codigo_classificacao_comercial`, '|', `observacao`) FROM `atendimento_comercial` WHERE `protocolo` = " & strProtocolo & " AND `evento` = 'I' AND `codigo_classificacao_comercial` <> ''"))

        Dim strPasta As String = IO.Path.Combine(IO.Path.GetTempPath(), "partd_html")
        IO.Directory.CreateDirectory(strPasta)
        IO.File.WriteAllText(IO.Path.Combine(strPasta, "10.01.html"), "<html><body>Tarifas</body></html>")
        ' Only the 10.01 file is written; the path stored for 10.02 names a file that does not
        ' exist.
        classMySQL.Executar("INSERT INTO `caminho_html_informacao` (`id`, `id_class_comercial`, `caminho`) VALUES (1001, '10.01', '" & IO.Path.Combine(strPasta, "10.01.html") & "'), (1002, '10.02', '" & IO.Path.Combine(strPasta, "10.02.html") & "')")
        frmAtend.mnuInformacao1002.PerformClick()
        ' For 10.02, whose file is missing, no information form opens. 10.01 opens one and adds
        ' exactly one protocol row with its classification.
        Assert.Empty(frmAtend.OwnedForms.OfType(Of frmInformacao))
        frmAtend.mnuInformacao1001.PerformClick()
        Assert.Single(frmAtend.OwnedForms.OfType(Of frmInformacao))
        Assert.Equal("1", Valor("SELECT COUNT(*) FROM `atendimento_comercial` WHERE `protocolo` = " & strProtocolo & " AND `codigo_classificacao_comercial` = '10.01'"))

        frmAtend.btAjuda.PerformClick()
        Assert.Single(frmAtend.OwnedForms.OfType(Of frmAtendimentoAjuda))
    End Sub

    <Fact>
    Public Sub ServicoDeUnidadeSemUnidadeEscolhidaAvisaENaoRegistra()
        Dim frmAtend As frmAtendimentoComercial = AbrirComConsumidor(1002, 0)
        frmAtend.btIniciarAtendimento.PerformClick()
        ' The count is reset after starting, so only the boxes from the two clicks below are
        ' counted.
        intMensagens = 0
        frmAtend.mnuSolicitacaoServicos3003.PerformClick()
        frmAtend.btHistorico.PerformClick()
        ' Together the two clicks show two boxes and write no order for consumer 1002, who has no
        ' unit.
        Assert.Equal(2, intMensagens)
        Assert.Equal("0", Valor("SELECT COUNT(*) FROM `os` WHERE `id_consumidor` = 1002"))
        frmAtend.btFinalizarAtendimento.PerformClick()
    End Sub

    <Fact>
    Public Sub RegistroDeEntregaPedeUnidadeECamposEListaAsEntregas()
        Dim frmEntrega As New frmAtendimentoComercialRegistroEntrega
        frmEntrega.Show()
        frmEntrega.btSalvar.PerformClick()
        frmEntrega.txtCodigoUc.Text = "1001"
        frmEntrega.LocalizarUC(frmEntrega.txtCodigoUc.Text)
        frmEntrega.txtDocumento.Text = "CARTA PARTE D"
        frmEntrega.btSalvar.PerformClick()
        ' Two saves, one with nothing filled and one without a receiver, together show two boxes
        ' and store no row.
        Assert.Equal("2|0", intMensagens & "|" & Valor("SELECT COUNT(*) FROM `registro_entrega` WHERE `id_uc` = 1001"))
        frmEntrega.txtRecebedor.Text = "JOAO"
        frmEntrega.btSalvar.PerformClick()
        Assert.Equal("CARTA PARTE D|JOAO", Valor("SELECT CONCAT(`documento`, '|', `recebedor`) FROM `registro_entrega` WHERE `id_uc` = 1001"))
        ' After the stored save, the list holds that one delivery and the document field is
        ' cleared.
        Assert.Equal("MARIA TESTE PARTE D|1|", frmEntrega.txtNomeUc.Text & "|" & frmEntrega.lvEntregas.Items.Count & "|" & frmEntrega.txtDocumento.Text)
    End Sub

    <Fact>
    Public Sub ControleNisDesativaOBeneficioComOMotivo()
        classMySQL.Executar("INSERT INTO `consumidor_nis` (`id_consumidor`, `nis`, `ativo`) VALUES (1001, '12345678901', 1)")
        Dim frmAtend As frmAtendimentoComercial = AbrirComConsumidor(1001, 1001)
        Assert.Equal("12345678901", frmAtend.txtNis.Text)
        frmAtend.btIniciarAtendimento.PerformClick()
        strResposta = "Yes"
        intMensagens = 0
        ' With every box answered Yes, this menu shows three boxes and has the reason dialog
        ' filled by the timer. It then deactivates the NIS with that reason, opens order 30.12.03
        ' on the protocol and clears the NIS from the screen.
        frmAtend.mnuSolicitacaoServicos301203.PerformClick()
        Assert.Equal("0|MUDOU DE ENDERECO", Valor("SELECT CONCAT(`ativo`, '|', `motivo_desativacao`) FROM `consumidor_nis` WHERE `id_consumidor` = 1001"))
        Assert.Equal("30.12.03", Valor("SELECT `id_class_comercial` FROM `os` WHERE `id` = " & frmAtend.txtProtocolo.Text))
        Assert.Equal("3|", intMensagens & "|" & frmAtend.txtNis.Text)
    End Sub

End Class
