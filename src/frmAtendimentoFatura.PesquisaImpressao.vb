Imports System.Windows.Forms.DataVisualization.Charting
Imports Modulos
Imports Modulos.classPrincipal
Imports MelreLia.modImpressaoFatwin


Partial Public Class frmAtendimentoFatura
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Protocol of the service call this screen was opened for. Every InserirRegistro call and
    ''' every order of service opened for a second copy is tied to it.
    ''' </summary>
    Private protocolo As String = ""
    ''' <summary>
    ''' Sub-protocol returned by AbrirOS when a second copy opens an order of service. It is then
    ''' used to write that order's history line and to conclude it.
    ''' </summary>
    Private subProtocolo As Integer = 0
    Private codigoClassificacaoComercial As String = ""
    ''' <summary>
    ''' Read from uc.unid_id_fatwin in the constructor. It stays 0 when the UC row is missing,
    ''' because Val gives 0 for empty or non-numeric text.
    ''' </summary>
    Private unid_id As Integer = 0
    ''' <summary>
    ''' Read from consumidor.consreg_fatwin, with the same 0 fallback as unid_id.
    ''' </summary>
    Private cons_id As Integer = 0
    ''' <summary>
    ''' Filled from the uc row in the constructor and left empty when the row is not found. grupo
    ''' and tipo_fase go to the searches and charging calls, and ti goes to AbrirOS.
    ''' </summary>
    Private grupo As String = ""
    Private sub_classe As String = ""
    Private tipo_fase As String = ""
    Private ti As String = ""

    ''' <summary>
    ''' Only the value "S" turns on the 30.05 entries, the charging question and the order of
    ''' service when a second copy is issued.
    ''' </summary>
    Private Utilizar_fatwin As String = GetConfig("bd.utilizar.fatwin", Nothing, "", "")
    Private gstrEmpresa_Sigla As String = Trim(LeConfig("aneel.sigla_distribuidora"))
    ''' <summary>
    ''' Decides whether the external billing program starts and which module charges. Empty skips
    ''' the program and charges through modImpressaoFatwin. "fatwin" runs the program and charges
    ''' through modImpressaoFatwin. Any other value runs the program and charges through
    ''' modImpressaoFatD.
    ''' </summary>
    Private banco_dados_faturamento As String = GetConfig("integracao.bd.fatwin", Nothing, "", "")

    ''' <summary>
    ''' Loads everything the screen shows before it appears: the UC and consumer billing ids, the
    ''' invoice lists over 12 months, the consumption chart and the combined quantity and total.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, pZLC As String, ByVal pIdConsumidor As Integer, ByVal pNomeConsumidor As String, ByVal pIdUC As Integer, ByVal pNomeUc As String)
        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' Adicione qualquer inicialização após a chamada InitializeComponent().
        Dim sql As String = ""
        Dim objConsumidorAux As New ADODB.Recordset
        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        ' The account key keeps only what is left after removing "-" and ".", e.g. "12.345-6"
        ' becomes "123456". That value is what the searches and the charging calls receive.
        zlc = Replace(Replace(pZLC, "-", ""), ".", "")
        id_consumidor = pIdConsumidor
        nome_consumidor = pNomeConsumidor
        id_uc = pIdUC
        nome_uc = pNomeUc
        Dim Form As Apoio.UI.frmAguarde
        ' Only classification "10.07" records the consumer and UC with the opening "I" entry;
        ' every other classification records zeros and empty names. FormClosed later writes the
        ' matching "F" entry.
        If codigoClassificacaoComercial = "10.07" Then
            InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, id_consumidor, nome_consumidor, id_uc, nome_uc, 0, "", "")
        Else
            InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")
        End If
        unid_id = 0
        'Verificar se está acessando por UC
        sql = "SELECT `nome`, `grupo`, `descricao_classe`, `tipo_fase`, `regiao`, `unid_id_fatwin` FROM `uc` WHERE `id` = " & pIdUC
        ' The recordset is read only when Consultar reports success and it is open. It is closed
        ' afterwards so the same object can run the consumer query below.
        If classMySQL.Consultar(sql, objConsumidorAux, True, True) = True Then
            With objConsumidorAux
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        grupo = classPrincipal.ValidarCampo(.Fields("grupo"), "")
                        sub_classe = classPrincipal.ValidarCampo(.Fields("descricao_classe"), "")
                        tipo_fase = classPrincipal.ValidarCampo(.Fields("tipo_fase"), "")
                        ti = classPrincipal.ValidarCampo(.Fields("regiao"), "")
                        ' The requester box starts with the UC name. ImprimeFatura and
                        ' SegundaVia_Click refuse to issue a copy while this box is empty.
                        Me.txtSolicitante.Text = classPrincipal.ValidarCampo(.Fields("nome"), "")
                        unid_id = Val(.Fields("unid_id_fatwin").Value.ToString)
                    End If

                    .Close()
                End If
            End With
        End If
        cons_id = 0
        ' This lookup runs even when the UC lookup found nothing, so cons_id can be filled while
        ' unid_id stays 0.
        sql = "SELECT `consreg_fatwin` FROM `consumidor` WHERE `id` = " & id_consumidor
        If classMySQL.Consultar(sql, objConsumidorAux, True, True) = True Then
            With objConsumidorAux
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        cons_id = Val(.Fields("consreg_fatwin").Value.ToString)
                    End If

                    .Close()
                End If
            End With
        End If
        Form = New Apoio.UI.frmAguarde
        Form.Show(Me)

        ' Passes the UC name, or the consumer name when the UC name is blank, plus a fixed 12
        ' months. btPesquisar repeats this call with the month count from nudMesesConsumo.
        modFatwin.LocalizarFaturas(zlc, cons_id, unid_id, grupo, IIf(pNomeUc.Trim = "", pNomeConsumidor, pNomeUc), lvFaturasAberto, lvFaturasPagas, lvFaturasReserva, lvFaturasAbertoOutrasUC, lvRefaturadas, txtTotalAberto.Text, txtQuantFatAberto.Text, txtVencimentoAntigo.Text, txtTotalAbertoOutras.Text, txtQuantFatAbertoOutras.Text, txtVencimentoAntigoOutras.Text, 12, txtTotalReserva.Text, txtQuantFatAbertoOutrasReserva.Text)

        BuscarConsumos()

        txtQuantFatAbertoOutrasReserva.Text = Convert.ToDouble(txtQuantFatAbertoOutrasReserva.Text) + Convert.ToDouble(txtQuantFatAberto.Text) + Convert.ToDouble(txtQuantFatAbertoOutras.Text)
        ' The combined total is this UC's open total plus other UCs' open total plus the reserve
        ' total, e.g. 100.5 + 20 + 30 gives 150.5.
        txtTotalAbertoReserva.Text = Convert.ToDouble(txtTotalAberto.Text) + Convert.ToDouble(txtTotalAbertoOutras.Text) + Convert.ToDouble(txtTotalReserva.Text)

        txtTotalAberto.Text = Format(txtTotalAberto.Text, "Standard")
        txtTotalAbertoOutras.Text = Format(txtTotalAbertoOutras.Text, "Standard")
        txtTotalReserva.Text = Format(txtTotalReserva.Text, "Standard")
        txtTotalAbertoReserva.Text = Format(txtTotalAbertoReserva.Text, "Standard")
        ' Width 0 hides the tenth column from view, while its sub-items stay in the items.
        lvFaturasAberto.Columns(9).Width = 0

        Form.Close()
    End Sub

    ''' <summary>
    ''' Writes the closing "F" entry for the classification the screen opened with, brings the owner
    ''' form back to the front and releases this form.
    ''' </summary>
    Private Sub frmAtendimentoFatura_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Escape closes the form and so runs the FormClosed entry. Any key pressed with Ctrl does
    ''' nothing here.
    ''' </summary>
    Private Sub frmAtendimentoFatura_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If (e.Control) Then

        Else
            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the chart first and the invoice lists second, the reverse of the constructor, both
    ''' with the month count from nudMesesConsumo. It then recomputes the combined quantity and
    ''' total the same way.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        BuscarConsumos()

        modFatwin.LocalizarFaturas(zlc, cons_id, unid_id, grupo, IIf(nome_uc.Trim = "", nome_consumidor, nome_uc), lvFaturasAberto, lvFaturasPagas, lvFaturasReserva, lvFaturasAbertoOutrasUC, lvRefaturadas, txtTotalAberto.Text, txtQuantFatAberto.Text, txtVencimentoAntigo.Text, txtTotalAbertoOutras.Text, txtQuantFatAbertoOutras.Text, txtVencimentoAntigoOutras.Text, nudMesesConsumo.Value, txtTotalReserva.Text, txtQuantFatAbertoOutrasReserva.Text)

        txtQuantFatAbertoOutrasReserva.Text = Convert.ToDouble(txtQuantFatAbertoOutrasReserva.Text) + Convert.ToDouble(txtQuantFatAberto.Text) + Convert.ToDouble(txtQuantFatAbertoOutras.Text)
        txtTotalAbertoReserva.Text = Convert.ToDouble(txtTotalAberto.Text) + Convert.ToDouble(txtTotalAbertoOutras.Text) + Convert.ToDouble(txtTotalReserva.Text)

        txtTotalAberto.Text = Format(txtTotalAberto.Text, "Standard")
        txtTotalAbertoOutras.Text = Format(txtTotalAbertoOutras.Text, "Standard")
        txtTotalReserva.Text = Format(txtTotalReserva.Text, "Standard")
        txtTotalAbertoReserva.Text = Format(txtTotalAbertoReserva.Text, "Standard")

    End Sub

    ''' <summary>
    ''' Fills lvConsumos and the highest, lowest and average boxes, then plots two series over the
    ''' same X labels. Sub-item 0 of each row is the label, sub-item 3 feeds series 0 and sub-item 2
    ''' feeds series 1.
    ''' </summary>
    Private Sub BuscarConsumos()
        modFatwin.LocalizarConsumos(zlc, lvConsumos, grupo, txtConsumoMaior.Text, txtConsumoMenor.Text, txtConsumoMedia.Text, id_uc, id_consumidor, nudMesesConsumo.Value)
        If lvConsumos.Items.Count > -1 Then
            ' The arrays are sized to the row count; with no rows the upper bound is -1, which
            ' gives empty arrays.
            Dim fIndiceX(lvConsumos.Items.Count - 1) As String
            Dim dValorY(lvConsumos.Items.Count - 1) As Double
            Dim dValorYAnterior(lvConsumos.Items.Count - 1) As Double
            Dim dIndice As Double = 0

            For Each item As ListViewItem In lvConsumos.Items
                fIndiceX(dIndice) = item.SubItems(0).Text
                ' The sub-item text is converted to Double implicitly, so a non-numeric cell
                ' throws here. dIndice is a Double and is converted to an Integer index at each
                ' use.
                dValorY(dIndice) = item.SubItems(3).Text
                dValorYAnterior(dIndice) = item.SubItems(2).Text
                dIndice += 1
            Next

            ' DataBindXY pairs the arrays by position, so the label at index i goes with the
            ' values at index i in both series.
            chtConsumo.Series(0).Points.DataBindXY(fIndiceX, dValorY)
            chtConsumo.Series(1).Points.DataBindXY(fIndiceX, dValorYAnterior)
        End If

    End Sub

    ''' <summary>
    ''' tipo picks the list. "SegundaVia" and "SegundaViaOutras" take the first checked row of the
    ''' two open lists, and "SegundaViaPagas" takes the first selected row of the paid list. Any
    ''' other value, or no row, leaves selecionou false and only shows a warning.
    ''' </summary>
    Private Sub ImprimeFatura(ByVal tipo As String)
        Dim form As New Apoio.UI.frmAguarde
        Try
            ' The requester is checked first, so with an empty box no row is read at all.
            If txtSolicitante.Text.Length > 0 Then
                Dim descricao As String = ""
                Dim fatura_reserva As Boolean = False
                Dim fatura, mes_ano, mes_ano_fat As String
                Dim grupo_fatura, EnviaEmail As String
                Dim microgeracao, microgeracao_distribuida As String
                Dim selecionou As Boolean = False

                If tipo = "SegundaVia" Then
                    If lvFaturasAberto.CheckedItems.Count > 0 Then
                        fatura = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoFatura.Index).Text
                        mes_ano = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoMesAno.Index).Text
                        mes_ano_fat = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoMesAnoFat.Index).Text
                        grupo_fatura = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoGrupo.Index).Text
                        EnviaEmail = lvFaturasAberto.CheckedItems(0).SubItems(Me.colEnviaEmail.Index).Text
                        microgeracao = lvFaturasAberto.CheckedItems(0).SubItems(Me.colMicrogeracao.Index).Text
                        microgeracao_distribuida = lvFaturasAberto.CheckedItems(0).SubItems(Me.colMicrogeracao_Distribuida.Index).Text
                        selecionou = True
                    End If
                End If

                If tipo = "SegundaViaOutras" Then
                    If lvFaturasAbertoOutrasUC.CheckedItems.Count > 0 Then
                        fatura = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosAbertoFatura.Index).Text
                        mes_ano = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosAbertoMesano.Index).Text
                        mes_ano_fat = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosAbertoMesAnoFat.Index).Text
                        grupo_fatura = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosAbertoGrupo.Index).Text
                        EnviaEmail = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosAbertoEmail.Index).Text
                        microgeracao = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosMicrogeracao.Index).Text
                        microgeracao_distribuida = lvFaturasAbertoOutrasUC.CheckedItems(0).SubItems(Me.colOutrosMicrogeracao_Distribuida.Index).Text
                        selecionou = True
                    End If
                End If

                If tipo = "SegundaViaPagas" Then
                    If lvFaturasPagas.SelectedItems.Count > 0 Then
                        fatura = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasFatura.Index).Text
                        mes_ano = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasMesAno.Index).Text
                        mes_ano_fat = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasMesAnoFat.Index).Text
                        grupo_fatura = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasGrupo.Index).Text
                        EnviaEmail = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasEmail.Index).Text
                        microgeracao = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasMicrogeracao.Index).Text
                        microgeracao_distribuida = lvFaturasPagas.SelectedItems(0).SubItems(Me.colPagasMicrogeracao_Distribuida.Index).Text
                        selecionou = True
                    End If
                End If

                ' The invoice variables are assigned only in branches that also set selecionou, so
                ' this test keeps the steps below from using them unassigned.
                If selecionou Then
                    form.Show(Me)

                    ' The 30.05 classification is opened and closed at once, and the user may
                    ' choose to charge the copy. An order of service is then opened with the
                    ' description, written to its history and concluded, all under this protocol.
                    If Utilizar_fatwin = "S" Then
                        InserirRegistro(protocolo, "30.05", "I", 0, 0, "", 0, "", 0, "", "")
                        InserirRegistro(protocolo, "30.05", "F", 0, 0, "", 0, "", 0, "", "")
                        If Not fatura_reserva Then
                            ' The description stamps the database server's date and time together
                            ' with the invoice, its billing month and the requester's name.
                            descricao = "GERADA 2ª VIA DA FATURA " & fatura & " - " & mes_ano_fat & " EM " & Format(GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL(), "HH:mm:ss") & ", SOLICITANTE: " & txtSolicitante.Text
                            If MsgBox("Deseja cobrar a segunda via?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensagem do Sistema") = MsgBoxResult.Yes Then
                                ' Both charging modules receive the invoice number with its dots
                                ' removed, e.g. "1.234.567" becomes "1234567".
                                If banco_dados_faturamento <> "" And banco_dados_faturamento <> "fatwin" Then
                                    modImpressaoFatD.CobraSegundaVia(fatura.Replace(".", ""), mes_ano, zlc, grupo, tipo_fase, id_consumidor, id_uc, descricao, unid_id, mes_ano_fat)
                                Else
                                    modImpressaoFatwin.CobraSegundaVia(fatura.Replace(".", ""), mes_ano, zlc, grupo, tipo_fase, id_consumidor, id_uc, descricao, unid_id, mes_ano_fat)
                                End If
                            End If
                        End If
                        ' This runs whether or not the user chose to charge. The returned
                        ' sub-protocol ties the history line and the conclusion to this order.
                        subProtocolo = AbrirOS(protocolo, id_consumidor, "30.05", txtSolicitante.Text, descricao, id_uc, ti, 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
                        GravarHistoricoOs(descricao, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
                        ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
                    End If
                    ' The billing program starts whenever a billing database is configured,
                    ' regardless of Utilizar_fatwin. Shell does not wait for it, so the wait
                    ' window closes right after the launch.
                    If (banco_dados_faturamento <> "") Then
                        ' After /f: this sends "billing month;invoice number" with the dots
                        ' removed. SegundaVia_Click sends a longer message.
                        Dim msg As String = mes_ano_fat & ";" & fatura.Replace(".", "")
                        Dim Caminho As String = Application.StartupPath & "\Faturamento\fatf.exe"
                        Shell(Caminho & " /u:" & usuario.login & " /s:" & usuario.senha & " /f:" & msg, AppWinStyle.MinimizedFocus, False)
                    End If

                    form.Close()
                Else
                    MsgBox("Por favor, selecione uma fatura para emitir a segunda via", vbExclamation, "Mensagem do Sistema")
                End If
            Else
                MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", vbExclamation, "Atenção")
                txtSolicitante.Focus()
            End If

        Catch ex As Exception
            ' On any error the wait window is closed if it is showing and the message is
            ' displayed. Steps already done, such as an opened order of service, stay done.
            If form.Visible Then form.Close()
            MsgBox(ex.Message, vbExclamation, strTituloMensagem)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same flow as ImprimeFatura("SegundaVia") for the first checked open invoice, but
    ''' sends a longer message to the billing program.
    ''' </summary>
    Private Sub SegundaVia_Click(sender As Object, e As EventArgs) Handles MenuSegundaVia.Click
        Dim form As New Apoio.UI.frmAguarde
        Try
            ' Here the selection is checked before the requester, the reverse of ImprimeFatura, so
            ' the two warnings come in the opposite order.
            If lvFaturasAberto.CheckedItems.Count > 0 Then
                If txtSolicitante.Text.Length > 0 Then
                    Dim descricao As String = ""
                    Dim fatura_reserva As Boolean = False
                    If lvFaturasAberto.CheckedItems.Count > 0 Then
                        Dim fatura As String = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoFatura.Index).Text
                        Dim mes_ano As String = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoMesAno.Index).Text
                        Dim mes_ano_fat As String = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoMesAnoFat.Index).Text
                        Dim grupo_fatura As String = lvFaturasAberto.CheckedItems(0).SubItems(Me.colAbertoGrupo.Index).Text
                        Dim EnviaEmail As String = lvFaturasAberto.CheckedItems(0).SubItems(Me.colEnviaEmail.Index).Text

                        If (sender.Name = MenuCodigoBarras.Name) Then
                            fatura_reserva = True
                        End If

                        form.Show(Me)

                        If Utilizar_fatwin = "S" Then
                            InserirRegistro(protocolo, "30.05", "I", 0, 0, "", 0, "", 0, "", "")
                            InserirRegistro(protocolo, "30.05", "F", 0, 0, "", 0, "", 0, "", "")
                            If Not fatura_reserva Then
                                descricao = "GERADA 2ª VIA DA FATURA " & fatura & " - " & mes_ano_fat & " EM " & Format(GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL(), "HH:mm:ss") & ", SOLICITANTE: " & txtSolicitante.Text
                                If MsgBox("Deseja cobrar a segunda via?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Mensagem do Sistema") = MsgBoxResult.Yes Then
                                    If banco_dados_faturamento <> "" And banco_dados_faturamento <> "fatwin" Then
                                        modImpressaoFatD.CobraSegundaVia(fatura.Replace(".", ""), mes_ano, zlc, grupo, tipo_fase, id_consumidor, id_uc, descricao, unid_id, mes_ano_fat)
                                    Else
                                        modImpressaoFatwin.CobraSegundaVia(fatura.Replace(".", ""), mes_ano, zlc, grupo, tipo_fase, id_consumidor, id_uc, descricao, unid_id, mes_ano_fat)
                                    End If
                                End If
                            End If
                            subProtocolo = AbrirOS(protocolo, id_consumidor, "30.05", txtSolicitante.Text, descricao, id_uc, ti, 0, "", 0, "", 0, 0, usuario.id_posto_atendimento, usuario.ds_posto_atendimento, "")
                            GravarHistoricoOs(descricao, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
                            ConcluirOS(protocolo, "Concluída", "Aprovada", subProtocolo)
                        End If

                        If (banco_dados_faturamento <> "") Then
                            ' Fields in order, joined with semicolons: the fixed screen name
                            ' "frmImpFaturas", the invoice group, the billing month, the invoice
                            ' number without dots and the e-mail column's text.
                            Dim msg As String = "frmImpFaturas;" & grupo_fatura & ";" & mes_ano_fat & ";" & fatura.Replace(".", "") & ";" & EnviaEmail
                            Dim Caminho As String = Application.StartupPath & "\Faturamento\fatf.exe"
                            Shell(Caminho & " /u:" & usuario.login & " /s:" & usuario.senha & " /f:" & msg, AppWinStyle.MinimizedFocus, False)
                        End If

                        form.Close()

                    End If

                Else
                    MsgBox("Para segunda via com cobrança, é necessário informar o solicitante.", vbExclamation, "Atenção")
                    txtSolicitante.Focus()
                End If
            Else
                MsgBox("Por favor, selecione uma fatura para emitir a segunda via", vbExclamation, "Mensagem do Sistema")
            End If

        Catch ex As Exception
            If form.Visible Then form.Close()
            MsgBox(ex.Message, vbExclamation, strTituloMensagem)
        End Try

    End Sub

End Class
