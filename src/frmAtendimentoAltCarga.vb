' Records a load-change service request for one consumer unit. The constructor opens an "I"
' register entry for the protocol. On Load the form reads the unit, its meter, the consumer's
' contacts, the reason list, earlier work orders, the history and the installed load from MySQL.
' Salvar checks the input, closes the register entry with "F", opens the work order through
' classPrincipal.AbrirOS and writes history lines. Depending on configuration, it also opens an
' inspection order and prints documents. The salvo flag links FormClosing, Salvar and btCancelar:
' the window will not close until Salvar or Cancelar has set it.
Imports ADODB
Imports Modulos

Public Class frmAtendimentoAltCarga
    ''' <summary>
    ''' Protocol received from the caller. It is the key for every register entry, work order and
    ''' history line this form writes.
    ''' </summary>
    Private protocolo As String = ""
    ''' <summary>
    ''' Sub-protocol returned by AbrirOS in Salvar. It stays 0 until a save succeeds, so history
    ''' added through AddHistorico before saving is tagged "{protocolo-0}".
    ''' </summary>
    Private subProtocolo As Integer = 0
    Private codigoClassificacaoComercial As String = ""
    Private id_uc As Double = 0
    Private id_consumidor As Double = 0
    Private ti As String = ""
    ''' <summary>
    ''' Gate checked by FormClosing. Only Salvar, after the work order is opened, and btCancelar set
    ''' it to True.
    ''' </summary>
    Private salvo As Boolean = False
    ''' <summary>
    ''' Contact values as read from the consumidor table, with phones reduced to digits by
    ''' GetNumericFromString. Only LocalizarUC writes them in this form.
    ''' </summary>
    Private ctrlContatoEmail As String = ""
    Private ctrlContatoTelefone As String = ""
    Private ctrlContatoFax As String = ""
    Private ctrlContatoCelular As String = ""

    ''' <summary>
    ''' Keeps the ids and TI code, then writes an "I" register entry for the protocol and
    ''' classification. pZLC is accepted but not stored. The matching "F" entry is written later by
    ''' Salvar or btCancelar.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pZLC As String, ByVal pCodigoConsumidor As Double, ByVal pCodigoUC As Double, ByVal pTI As String)
        InitializeComponent()

        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial
        id_consumidor = pCodigoConsumidor
        id_uc = pCodigoUC
        ti = pTI
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")
    End Sub
    ''' <summary>
    ''' Fills cmbMotivo with entries shaped "NNN - descricao", the id padded to three digits, for
    ''' example id 7 gives "007 - ...". Salvar relies on this layout: Mid(text, 1, 3) yields the
    ''' code and Mid(text, 7) the description.
    ''' </summary>
    Private Sub CarregaMotivoAfericacao()
        Dim sql As String = ""
        Dim rs As New Recordset

        sql = "select * from carga_motivo "
        sql += " order by id"

        ' The list is cleared before querying so the reload button does not duplicate entries. If
        ' the query fails, the combo is left empty.
        cmbMotivo.Items.Clear()

        If classMySQL.Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    cmbMotivo.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)
                    rs.MoveNext()
                End While
            End If
        End If


    End Sub
    ''' <summary>
    ''' Lists the unit's earlier work orders with id, formatted date, reason description and history
    ''' text.
    ''' </summary>
    Private Sub CarregaOSAnterior()
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim itm As New ListViewItem

        sql = "select id,data,descricao_motivo,historico from os where id_uc=" & id_uc
        lvOS.Items.Clear()

        If classMySQL.Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then

                While Not rs.EOF
                    itm = lvOS.Items.Add(rs.Fields("id").Value)
                    itm.SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss"))
                    ' Concatenating with "" turns a DBNull field into an empty string, so null
                    ' columns do not fail when added as subitems.
                    itm.SubItems.Add(rs.Fields("descricao_motivo").Value & "")
                    itm.SubItems.Add(rs.Fields("historico").Value & "")

                    rs.MoveNext()
                End While
            End If
        End If
    End Sub
    ''' <summary>
    ''' Cancels every close attempt, including the window's close button, while salvo is False. The
    ''' user must go through Salvar or Cancelar, both of which write the "F" register entry.
    ''' </summary>
    Private Sub frmAtendimentoMedidorAfericao_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If salvo = False Then
            MsgBox("Clique em Salvar ou Cancelar para encerar esse atendimento corretamente.", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Atenção")
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' LocalizarUC runs first because it clears the whole form with LimparForm; anything filled
    ''' before it would be wiped. AtualizaCarga runs last and sets txtKW, which Salvar requires.
    ''' </summary>
    Private Sub frmAtendimentoMedidorAfericao_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalizarUC(id_uc)
        CarregaMotivoAfericacao()
        CarregaOSAnterior()
        CarregaHistorico()
        AtualizaCarga()
    End Sub
    ''' <summary>
    ''' Shared by the phone, mobile and fax boxes: on focus the text is reduced to digits and
    ''' selected, ready for editing.
    ''' </summary>
    Private Sub txtTelefone_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTelefone.GotFocus, txtCelular.GotFocus, txtFax.GotFocus
        sender.Text = classPrincipal.GetNumericFromString(sender.Text)
        sender.SelectAll()
    End Sub
    Private Sub txtTelefone_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTelefone.KeyPress, txtCelular.KeyPress, txtFax.KeyPress
        ' Each keystroke in the three phone boxes is passed to SomenteInteger together with the
        ' box.
        classPrincipal.SomenteInteger(e.KeyChar, sender, False)
    End Sub
    Private Sub txtTelefone_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTelefone.LostFocus, txtCelular.LostFocus, txtFax.LostFocus
        ' On leaving a phone box, the digits are reformatted by FormatTelefone with "48" as its
        ' second argument.
        sender.Text = classPrincipal.FormatTelefone(sender.Text, "48")
    End Sub
    ''' <summary>
    ''' The parameter shadows the id_uc field; Load passes the field, so both hold the same value.
    ''' Clears the form and sets txtMeses to "12" for btPesquisar, then fills unit data and defaults
    ''' the requester to the unit's name.
    ''' </summary>
    Private Sub LocalizarUC(ByVal id_uc As Double)
        Dim sqlUC As String = ""
        Dim rsUC As New Recordset
        classPrincipal.LimparForm(Me)
        txtMeses.Text = "12"

        sqlUC = "SELECT `id_consumidor`, `grupo`, `fase_ligacao`, `tipo_fase`, `grupo`, `nome`, `zlc`, `endereco`, `id_medidor` "
        sqlUC += "FROM `uc` "
        sqlUC += "WHERE `id` = " & id_uc & " "

        If classMySQL.Consultar(sqlUC, rsUC, True, True) Then
            If rsUC.RecordCount > 0 Then

                txtProtocolo.Text = protocolo
                txtCodigoConsumidor.Text = rsUC.Fields("id_consumidor").Value
                txtCodigoUC.Text = id_uc
                txtNome.Text = rsUC.Fields("nome").Value.ToString
                txtSolicitante.Text = txtNome.Text
                txtEndereco.Text = rsUC.Fields("endereco").Value.ToString
                txtZLC.Text = rsUC.Fields("zlc").Value.ToString
                txtGrupo.Text = rsUC.Fields("grupo").Value.ToString

                ' The meter is loaded only when the unit has one. Otherwise the meter fields stay
                ' as LimparForm left them, and Salvar will require the phase type to be chosen by
                ' hand.
                If Not IsDBNull(rsUC.Fields("id_medidor").Value) Then
                    LocalizarMedidor(rsUC.Fields("id_medidor").Value)
                End If

                Dim rsConsumidor As New ADODB.Recordset
                Dim sqlConsumidor As String = ""

                sqlConsumidor = "SELECT `email`, `telefone`, `fax`, `celular` "
                sqlConsumidor += "FROM `consumidor` "
                sqlConsumidor += "WHERE `id` = " & rsUC.Fields("id_consumidor").Value & " "

                ' The contact boxes are cleared only when the consumer query succeeds. Anything
                ' other than exactly one row leaves all four blank.
                If classMySQL.Consultar(sqlConsumidor, rsConsumidor, True, True) Then
                    txtCelular.Clear()
                    txtEmail.Clear()
                    txtFax.Clear()
                    txtTelefone.Clear()

                    If rsConsumidor.RecordCount = 1 Then
                        ' Phones are kept as digits only and the email is trimmed. These are the
                        ' same values shown in the text boxes.
                        ctrlContatoCelular = classPrincipal.GetNumericFromString(rsConsumidor.Fields("celular").Value.ToString)
                        ctrlContatoEmail = Trim(rsConsumidor.Fields("email").Value.ToString)
                        ctrlContatoFax = classPrincipal.GetNumericFromString(rsConsumidor.Fields("fax").Value.ToString)
                        ctrlContatoTelefone = classPrincipal.GetNumericFromString(rsConsumidor.Fields("telefone").Value.ToString)
                    Else
                        ctrlContatoCelular = ""
                        ctrlContatoEmail = ""
                        ctrlContatoFax = ""
                        ctrlContatoTelefone = ""
                    End If

                    txtCelular.Text = ctrlContatoCelular
                    txtEmail.Text = ctrlContatoEmail
                    txtFax.Text = ctrlContatoFax
                    txtTelefone.Text = ctrlContatoTelefone
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads the meter from the `medidor` table of the database named by
    ''' classPrincipal.strBD_Medicao, after clearing GroupBox2.
    ''' </summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Integer)
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        classPrincipal.LimparForm(GroupBox2)

        sql = "SELECT `numero`, `modelo`, `fase_ligacao`, `numero_digitos`, `descricao_tipo_fase` AS `tipo_fase`, `const_kwh`, `ultima_leitura_kwh` "
        sql += "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` "
        sql += "WHERE `id` = " & pIdMedidor & " "


        If classMySQL.Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then

                txtNumeroMedidor.Text = rs.Fields("numero").Value.ToString
                txtModeloMedidor.Text = rs.Fields("modelo").Value.ToString
                txtFaseMedidor.Text = rs.Fields("fase_ligacao").Value.ToString

                ' Maps the phase letter to a label and a cmbTipoFase index: "M" is 0, "B" is 1 and
                ' "T" is 2. This assumes the combo's items follow that order. An unknown letter
                ' clears the selection.
                Select Case rs.Fields("tipo_fase").Value.ToString
                    Case "M"
                        txtTipoFaseMedidor.Text = "Monofásico"
                        cmbTipoFase.SelectedIndex = 0
                    Case "B"
                        txtTipoFaseMedidor.Text = "Bifásico"
                        cmbTipoFase.SelectedIndex = 1
                    Case "T"
                        txtTipoFaseMedidor.Text = "Trifásico"
                        cmbTipoFase.SelectedIndex = 2
                    Case Else
                        txtTipoFaseMedidor.Text = ""
                        cmbTipoFase.SelectedIndex = -1
                End Select

                txtConstanteKwh.Text = rs.Fields("const_kwh").Value.ToString
                txtLeituraKwh.Text = rs.Fields("ultima_leitura_kwh").Value.ToString
                If Not IsDBNull(rs.Fields("numero_digitos").Value) Then
                    ' The last reading is left-padded with zeros to the meter's digit count, for
                    ' example "1234" with 6 digits becomes "001234". With a null digit count the
                    ' text is kept as read.
                    txtLeituraKwh.Text = txtLeituraKwh.Text.PadLeft(rs.Fields("numero_digitos").Value, "0")
                End If
            End If
        Else
            ' This message appears only when the query itself fails. A query that returns no row
            ' silently leaves the meter box empty.
            MsgBox("Ocorreu um erro ao carregar os dados do medidor!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Disables the form and shows a wait window while LocalizarConsumos fills lvConsumos and the
    ''' maximum, minimum and average boxes over the months in txtMeses. The list rows are then
    ''' plotted.
    ''' </summary>
    Private Sub btPesquisar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisar.Click
        Dim frm As New Apoio.UI.frmAguarde

        Me.Enabled = False
        frm.Show(Me)

        LocalizarConsumos(txtZLC.Text, lvConsumos, txtGrupo.Text, txtMaiorConsumo.Text, txtMenorConsumo.Text, txtMediaConsumo.Text, txtCodigoUC.Text, 0, txtMeses.Text)

        ' The condition holds for any count. With no rows, the arrays are declared with upper
        ' bound -1 and are empty, so both series are bound to no points.
        If lvConsumos.Items.Count > -1 Then
            Dim lctx(lvConsumos.Items.Count - 1) As String
            Dim lfaturado(lvConsumos.Items.Count - 1) As Double
            Dim llido(lvConsumos.Items.Count - 1) As Double
            ' A Double is used as the array index; VB converts it to Integer on each access.
            Dim itx As Double = 0

            For Each lm As ListViewItem In lvConsumos.Items
                lctx(itx) = lm.SubItems.Item(0).Text
                ' The first subitem is the X label, column 2 feeds series 0 and column 3 feeds
                ' series 1. CDbl throws if a cell does not hold numeric text.
                lfaturado(itx) = CDbl(lm.SubItems.Item(2).Text)
                llido(itx) = CDbl(lm.SubItems.Item(3).Text)
                itx += 1
            Next

            chtConsumo.Series(0).Points.DataBindXY(lctx, lfaturado)
            chtConsumo.Series(1).Points.DataBindXY(lctx, llido)
        End If

        frm.Close()
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Lists the unit's history with date, service id, text, the user's name (looked up by subquery
    ''' in nss.usuarios) and the user's timestamp.
    ''' </summary>
    Private Sub CarregaHistorico()
        Dim sql As String = ""
        Dim rs As New Recordset
        Dim itm As New ListViewItem

        sql = "select data,id_atendimento,historico,(select nome from nss.usuarios where id=id_usuario) as nome_usuario,data_hora_usuario from os_historico where id_uc=" & id_uc
        lvHistorico.Items.Clear()


        If classMySQL.Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then

                While Not rs.EOF
                    itm = lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss"))
                    itm.SubItems.Add(rs.Fields("id_atendimento").Value)
                    itm.SubItems.Add(rs.Fields("historico").Value & "")
                    itm.SubItems.Add(rs.Fields("nome_usuario").Value & "")
                    itm.SubItems.Add(Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy HH:mm:ss"))

                    rs.MoveNext()
                End While
            End If
        End If
    End Sub
    ''' <summary>
    ''' Lets the user reload the reason list without reopening the form.
    ''' </summary>
    Private Sub btn_CarregaMotivoAfericacao_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_CarregaMotivoAfericacao.Click
        CarregaMotivoAfericacao()
    End Sub
    Private Sub btSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub
    Private Sub Salvar()
        ' TestarCampos receives the requester and kW boxes. A non-empty returned string lists the
        ' missing fields and stops the save.
        Dim nFieldFaults(1) As Control
        nFieldFaults(0) = txtSolicitante
        nFieldFaults(1) = txtKW

        Dim strItensKO = classPrincipal.TestarCampos(nFieldFaults)
        ' The classification description is looked up once. It forms the prefix "{protocolo-sub}
        ' code-description:" of every history line written below.
        Dim strClassificacaoComercial As String = classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id='" & codigoClassificacaoComercial & "'", "", True, "")
        Dim subProtocoloVistoria As Integer

        If strItensKO.Length > 0 Then
            MsgBox(strItensKO, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "Informação requerida")
        Else
            ' A reason and a phase type are both required. The combo gets focus and opens its list
            ' so the user can choose.
            If cmbMotivo.SelectedIndex = -1 Then
                MsgBox("Selecione o Motivo!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Nothing)
                cmbMotivo.Select()
                cmbMotivo.DroppedDown = True
                Exit Sub
            End If

            If cmbTipoFase.SelectedIndex = -1 Then
                MsgBox("Selecione o tipo de fase!", MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, Nothing)
                cmbTipoFase.Select()
                cmbTipoFase.DroppedDown = True
                Exit Sub
            End If

            ' Answering No leaves salvo False, so the form stays open with nothing written.
            If MsgBox("Deseja salvar os dados?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.No Then Exit Sub

            Dim idRegistro As Integer = 0
            ' Closes the "I" register entry that the constructor opened.
            classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", idRegistro, 0, "", 0, "", 0, "", "")

            Dim observacao As String = ""
            ' AbrirOS returns the new sub-protocol. txtKW goes through CDbl and SetDoubleMySql.
            ' For "012 - Aumento", the code passed is "012" and the description "Aumento".
            subProtocolo = classPrincipal.AbrirOS(protocolo, id_consumidor, codigoClassificacaoComercial, txtSolicitante.Text, txtObs.Text, id_uc, ti, classPrincipal.SetDoubleMySql(CDbl(txtKW.Text)), cmbTipoFase.Text, IIf(cmbMotivo.Text = "", 0, Mid(cmbMotivo.Text, 1, 3)), Mid(cmbMotivo.Text, 7), 0, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento, "")

            ' An "INCLUÍDA" line is always written. The observation line is added only when txtObs
            ' has text, and the meter line when either the meter number or the reading is filled.
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & strClassificacaoComercial & ": INCLUÍDA.", id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")

            If txtObs.Text.Length > 0 Then
                classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & strClassificacaoComercial & ": " & txtObs.Text, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
            End If

            If Not txtNumeroMedidor.Text = "" Or Not txtLeituraKwh.Text = "" Then
                classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & strClassificacaoComercial & ": Número do Medidor: " & txtNumeroMedidor.Text & " Leitura Kwh: " & txtLeituraKwh.Text & ".", id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
            End If

            ' A separate register pair for classification "30.01.01" is opened and immediately
            ' closed.
            classPrincipal.InserirRegistro(protocolo, "30.01.01", "I", 0, 0, "", 0, "", 0, "", "")
            classPrincipal.InserirRegistro(protocolo, "30.01.01", "F", idRegistro, 0, "", 0, "", 0, "", "")

            ' When the config returns "S", a second work order with code 30.01.01 is opened. It
            ' receives subProtocolo where the main order received 0. Otherwise
            ' subProtocoloVistoria stays at its default 0.
            If classPrincipal.GetConfig("atendimento.30.08.AbrirVistoria", Nothing, "", "") = "S" Then

                subProtocoloVistoria = classPrincipal.AbrirOS(protocolo, id_consumidor, "30.01.01", txtSolicitante.Text, txtObs.Text, id_uc, ti, classPrincipal.SetDoubleMySql(CDbl(txtKW.Text)), cmbTipoFase.Text, Mid(cmbMotivo.Text, 1, 3), Mid(cmbMotivo.Text, 7), subProtocolo, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento, "")

                classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & strClassificacaoComercial & ": 30.01.01-VISTORIA DE RELIGAÇÃO - PROTOCOLO: " & protocolo & "-" & subProtocoloVistoria & " INCLUÍDA.", id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
            End If
            ' Set before any printing, so the form can be closed even if a later printing step
            ' fails.
            salvo = True

            If CBool(classPrincipal.GetConfig("os.abertura.imprimirDocumentos", False, "", "")) Then
                ' The work order is printed only when the config allows printing and the unit id
                ' is positive.
                If Not id_uc <= 0 Then

                    Relatorio.UI.modImpressao.ImprimeOS(protocolo, id_uc, UCase("Alteração de Carga"), "30.08 - 30.08 - Alteração de Carga", Me, True, subProtocolo, "uc", False, "")

                End If
            End If

            If classPrincipal.GetConfig("atendimento.ImprimeProtocolo", Nothing, "", "") = "S" Then
                Dim frm As New Apoio.UI.frmAguarde
                frm.Show(Me)

                ' The receipt text is built from fresh lookups of the unit's name, CPF/CNPJ and
                ' concatenated address, plus the chosen reason and any observation.
                Relatorio.UI.modImpressao.AtendimentoProtocolo(Me, protocolo, subProtocolo, Text, "", True, txtSolicitante.Text, classPrincipal.GetValorCampoTabela("cpf_cnpj", "consumidor", "id = " & id_consumidor, "", True, ""), "Unidade Consumidora: " & classPrincipal.GetValorCampoTabela("nome", "uc", "id = " & id_uc, "", True, "") & " - CPF/CNPJ: " & classPrincipal.GetValorCampoTabela("cpf_cnpj", "uc", "id = " & id_uc, "", True, "") & " - Endereço: " & classPrincipal.GetValorCampoTabela("CONCAT (IFNULL(endereco,''), ' - ', IFNULL(bairro,''), ' - ', IFNULL(numero,''), ' - ', IFNULL(cidade,'')) AS endereco ", "uc", "id = " & id_uc, "", True, "") & " - Motivo: " & cmbMotivo.Text & IIf(txtObs.Text <> "", " - Observação: " & txtObs.Text, "") & ".", "")

                frm.Close()
            End If

            ' Checks the same printing config again, for the installed-load document, the sketch
            ' and the inspection order.
            If CBool(classPrincipal.GetConfig("os.abertura.imprimirDocumentos", False, "", "")) Then
                Relatorio.UI.modImpressao.ImprimeCargaInstalada(protocolo, txtCodigoUC.Text, "ALTERAÇÃO DE CARGA INSTALADA", "30.08 - Alteração de Carga", Me, False, subProtocolo, "Consumidor", "uc")

                Dim frm As New Apoio.UI.frmAguarde
                frm.Show(Me)

                ' The sketch routine is chosen by configuration, defaulting to "ImprimeCroquiOS".
                ' Only "ImprimeCroquiOSSelritra" selects the alternative.
                Select Case CStr(classPrincipal.GetConfig("sistema.rpt.croqui.SubImpressao", "ImprimeCroquiOS", "", ""))
                    Case "ImprimeCroquiOSSelritra"
                        Relatorio.UI.modImpressao.ImprimeCroquiOSSelritra(protocolo, subProtocolo, Me, False)
                    Case Else
                        Relatorio.UI.modImpressao.ImprimeCroquiOS(protocolo, subProtocolo, id_uc, Me, False, "uc")
                End Select

                ' Printed only when an inspection order was opened above, since otherwise the
                ' value is 0.
                If subProtocoloVistoria > 0 Then
                    Relatorio.UI.modImpressao.ImprimeOS(protocolo, id_uc, "VISTORIA", "30.01.01", Me, False, subProtocoloVistoria, "uc", False, "")
                End If
                frm.Close()
            End If
        End If
    End Sub
    Private Sub btn_Adiciona_Historico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Adiciona_Historico.Click
        ' Empty history text is ignored.
        If txtHistorico.Text.Length > 0 Then
            AddHistorico()
        End If
    End Sub
    ''' <summary>
    ''' Writes the entry with the current subProtocolo, which is 0 before a save. It then adds the
    ''' row to the list directly, stamped with the database server time, instead of reloading the
    ''' list.
    ''' </summary>
    Private Sub AddHistorico()
        Dim data As Date = classPrincipal.GetDataHoraMySQL
        Dim strClassificacaoComercial As String = classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id='" & codigoClassificacaoComercial & "'", "", True, "")

        classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & strClassificacaoComercial & ": " & txtHistorico.Text, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")

        Dim itm As New ListViewItem
        itm = lvHistorico.Items.Add(Format(CDate(data), "dd/MM/yyyy HH:mm:ss"))
        ' Unlike rows from CarregaHistorico, this row shows the protocol in the second column and
        ' has no fifth column.
        itm.SubItems.Add(protocolo)
        itm.SubItems.Add(txtHistorico.Text)
        itm.SubItems.Add(classPrincipal.usuario.nome)
    End Sub
    Private Sub btCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancelar.Click
        ' Closes the register entry without opening any work order. It then sets salvo so
        ' FormClosing lets the window close.
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")
        salvo = True
        Me.Close()
    End Sub
    Private Sub btn_LevantamentoCarga_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_LevantamentoCarga.Click
        ' Opens the load survey without blocking, passing the unit code, "U", this form and the
        ' method name "AtualizaCarga".
        Dim frm As New frmLevantamentoCarga(txtCodigoUC.Text, "U", Me, "AtualizaCarga")
        frm.Show(Me)
    End Sub
    ''' <summary>
    ''' Public so it can be called from outside as well as from Load. It sums potencia_total over
    ''' the unit's joined carga/carga_det rows and shows the total and the total divided by 1000.
    ''' </summary>
    Public Sub AtualizaCarga()
        Dim sql As String = ""
        Dim rs As New ADODB.Recordset()
        Dim var_carga As Double = 0
        Dim itm As New ListViewItem

        sql = "SELECT * FROM carga,carga_det WHERE id_uc=" & id_uc & " and carga.id=carga_det.id"
        ' The list is cleared first. With no rows or a failed query, both totals show 0.
        lvCarga.Items.Clear()

        If classMySQL.Consultar(sql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                While Not rs.EOF
                    itm = lvCarga.Items.Add(Format(rs.Fields("id_equipamento").Value, "00000"))
                    itm.SubItems.Add(rs.Fields("descricao").Value)
                    itm.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                    itm.SubItems.Add(Format(rs.Fields("potencia_total").Value, "Standard"))
                    var_carga += rs.Fields("potencia_total").Value
                    rs.MoveNext()
                End While
            End If
        End If

        txtCargaInstalada.Text = var_carga
        ' For example, rows of 2500 and 1300 give 3800 in txtCargaInstalada and 3.8 in txtKW.
        ' Salvar later reads this box back with CDbl.
        txtKW.Text = var_carga / 1000
    End Sub
End Class
