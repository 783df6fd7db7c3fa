' Runs one meter service request (codes 30.06, 30.07 or 30.10) for a single consumer unit, from
' opening to a saved service order. The constructor stores the context and calls InserirRegistro
' with "I". Load then fills unit, meter, contact, motive, earlier-order, history and
' installed-load data from MySQL. Salvar checks the input, calls InserirRegistro with "F", opens
' the order through AbrirOS, writes history lines, can schedule a visit, and prints according to
' configuration. FormClosing refuses to close until salvo is set, and only Salvar and the Cancel
' button set it.
Imports Modulos

Public Class frmAtendimentoMedidor

    ''' <summary>
    ''' Spliced unquoted into several SQL statements (os_historico, os_agenda, os), so it is
    ''' expected to hold a number.
    ''' </summary>
    Private protocolo As String = ""
    ''' <summary>
    ''' Stays 0 until Salvar stores the value returned by AbrirOS, so history added through
    ''' AddHistorico before saving is recorded with sub-protocol 0.
    ''' </summary>
    Private subProtocolo As Integer = 0
    Private codigoClassificacaoComercial As String = ""
    Private id_uc As Double = 0
    Private id_consumidor As Double = 0
    Private ti As String = ""
    ''' <summary>
    ''' Read by FormClosing; while False, every attempt to close the window, including the title-bar
    ''' button, is cancelled.
    ''' </summary>
    Private salvo As Boolean = False

    ''' <summary>
    ''' Filled in LocalizarUC with the consumer's contacts, e-mail trimmed and phone fields passed
    ''' through GetNumericFromString, then copied into the matching text boxes.
    ''' </summary>
    Private ctrlContatoEmail As String = ""
    Private ctrlContatoTelefone As String = ""
    Private ctrlContatoFax As String = ""
    Private ctrlContatoCelular As String = ""

    ''' <summary>
    ''' Calls InserirRegistro with "I" for the protocol as soon as the form is built; the matching
    ''' "F" call comes later from Salvar or btCancelar_Click.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pCodigoClassificacaoComercial As String, ByVal pZLC As String, ByVal pCodigoConsumidor As Double, ByVal pCodigoUC As Double, ByVal pTI As String)

        ' Chamada necessária para o designer.
        InitializeComponent()

        ' Adicione qualquer inicialização depois da chamada InitializeComponent().
        protocolo = pProtocolo
        codigoClassificacaoComercial = pCodigoClassificacaoComercial

        id_consumidor = pCodigoConsumidor
        id_uc = pCodigoUC
        ti = pTI

        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "I", 0, 0, "", 0, "", 0, "", "")

    End Sub

    ''' <summary>
    ''' Chooses the motive type from the classification code; any other code leaves out the WHERE,
    ''' so all motives are listed.
    ''' </summary>
    Private Sub CarregaMotivoAfericacao()

        Dim strSQL As String = "select * from medidor_motivo "
        If codigoClassificacaoComercial = "30.06" Then
            strSQL &= " where tipo='Verificação de Leitura'"
        ElseIf codigoClassificacaoComercial = "30.07" Then
            strSQL &= " where tipo='Aferição'"
        ElseIf codigoClassificacaoComercial = "30.10" Then
            strSQL &= " where tipo='Troca'"
        End If
        strSQL &= " order by id"

        Dim rs As New ADODB.Recordset

        ' Cleared first because Button2 calls this again and would otherwise duplicate the
        ' entries.
        cmbMotivo.Items.Clear()
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    ' The "000 - description" layout is what Salvar parses: id 7 with "Leitura
                    ' alta" gives "007 - Leitura alta", Mid(text,1,3) = "007" → 7 and Mid(text,7)
                    ' = "Leitura alta". The parse assumes ids of at most three digits.
                    cmbMotivo.Items.Add(Format(rs.Fields("id").Value, "000") & " - " & rs.Fields("descricao").Value)

                    rs.MoveNext()
                Loop
            End If
        End If
    End Sub


    ''' <summary>
    ''' Lists every service order recorded for the unit, in the order the server returns them, since
    ''' the query has no ORDER BY.
    ''' </summary>
    Private Sub CarregaOSAnterior()

        Dim strSQL As String = "select id,data,descricao_motivo,historico from os where id_uc=" & id_uc

        Dim rs As New ADODB.Recordset
        Dim OsAnterior As New ListViewItem

        lvOS.Items.Clear()

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then

                Do While Not rs.EOF
                    OsAnterior = lvOS.Items.Add(rs.Fields("id").Value)
                    OsAnterior.SubItems.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss"))
                    ' Appending "" turns a DBNull field into an empty string instead of failing on
                    ' the conversion.
                    OsAnterior.SubItems.Add(rs.Fields("descricao_motivo").Value & "")
                    OsAnterior.SubItems.Add(rs.Fields("historico").Value & "")
                    rs.MoveNext()
                Loop
            End If
        End If

    End Sub

    Private Sub frmAtendimentoMedidorAfericao_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If salvo = False Then
            MsgBox("Clique em Salvar ou Cancelar para encerar esse atendimento corretamente.", MsgBoxStyle.Exclamation, "Atenção")
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' LocalizarUC begins with LimparForm on the whole form, so it runs before the other loaders
    ''' fill their controls.
    ''' </summary>
    Private Sub frmAtendimentoMedidorAfericao_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LocalizarUC(id_uc)

        CarregaMotivoAfericacao()
        CarregaOSAnterior()
        CarregaHistorico()
        CarregaCargaInstalada()

        ' Other codes keep the title set in the designer.
        If codigoClassificacaoComercial = "30.07" Then
            Text = "30.07 - Aferição de Medidor"
        ElseIf codigoClassificacaoComercial = "30.06" Then
            Text = "30.06 - Verificação de Leitura de Medidor"
        ElseIf codigoClassificacaoComercial = "30.10" Then
            Text = "30.10 - Troca de Medidor"
        End If

        ' Scheduling starts off; chkData_Click switches the date picker on and off, and Salvar
        ' only schedules when the box is checked.
        chkData.Checked = False
        dtpDataAgendamento.Enabled = False


    End Sub

    ''' <summary>
    ''' Joins each load header of the unit to its detail rows and sums potencia_total, e.g. rows of
    ''' 1500 and 2500 show 4000. It is called only from Load, and the list is not cleared here.
    ''' </summary>
    Private Sub CarregaCargaInstalada()
        Dim strsql As String = "SELECT * FROM carga,carga_det WHERE carga.id_uc=" & id_uc & " and carga.id=carga_det.id"
        Dim rs As New ADODB.Recordset
        Dim potencia_total As Double = 0
        Dim carga As New ListViewItem
        If classMySQL.Consultar(strsql, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    carga = lvCarga.Items.Add(Format(rs.Fields("id_equipamento").Value, "00000"))
                    carga.SubItems.Add(rs.Fields("descricao").Value)
                    carga.SubItems.Add(Format(rs.Fields("quantidade").Value, "Standard"))
                    carga.SubItems.Add(Format(rs.Fields("potencia_total").Value, "Standard"))
                    potencia_total += rs.Fields("potencia_total").Value
                    rs.MoveNext()
                Loop
            End If
        End If
        txtCargaInstalada.Text = potencia_total
    End Sub

    ''' <summary>
    ''' The parameter shadows the field of the same name; Load passes the field, so both hold the
    ''' same value.
    ''' </summary>
    Private Sub LocalizarUC(ByVal id_uc As Double)

        Dim strSQL As String = ""

        Dim rs As New ADODB.Recordset

        classPrincipal.LimparForm(Me)

        ' Default number of months that btPesquisar_Click passes to LocalizarConsumos.
        txtMeses.Text = "12"

        strSQL = "SELECT `id_consumidor`, `grupo`, `fase_ligacao`, `tipo_fase`, `grupo`, `nome`, `zlc`, `endereco`, `cidade`, `bairro`, `id_medidor` "
        strSQL &= "FROM `uc` "
        strSQL &= "WHERE `id` = " & id_uc & " "

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            ' When the unit is not found, the fields stay as LimparForm left them and no meter or
            ' contact lookup runs.
            If rs.RecordCount > 0 Then

                txtProtocolo.Text = protocolo
                txtCodigoConsumidor.Text = rs.Fields("id_consumidor").Value
                txtCodigoUC.Text = id_uc
                txtNome.Text = rs.Fields("nome").Value & ""
                txtSolicitante.Text = txtNome.Text
                txtEndereco.Text = rs.Fields("endereco").Value & ""
                txtBairro.Text = rs.Fields("bairro").Value & ""
                txtZLC.Text = rs.Fields("zlc").Value & ""
                txtCidade.Text = rs.Fields("cidade").Value & ""
                txtGrupo.Text = rs.Fields("grupo").Value & ""

                ' A unit without a meter leaves the meter group empty.
                If Not IsDBNull(rs.Fields("id_medidor").Value) Then
                    LocalizarMedidor(rs.Fields("id_medidor").Value)
                End If

                Dim rs2 As New ADODB.Recordset

                strSQL = "SELECT `email`, `telefone`, `fax`, `celular` "
                strSQL &= "FROM `consumidor` "
                strSQL &= "WHERE `id` = " & rs.Fields("id_consumidor").Value & " "

                If classMySQL.Consultar(strSQL, rs2, True, True) Then
                    txtCelular.Clear()
                    txtEmail.Clear()
                    txtFax.Clear()
                    txtTelefone.Clear()

                    ' Contacts are used only when exactly one consumer row matches; zero or
                    ' several rows blank all four fields.
                    If rs2.RecordCount = 1 Then

                        ctrlContatoCelular = classPrincipal.GetNumericFromString(rs2.Fields("celular").Value.ToString)
                        ctrlContatoEmail = Trim(rs2.Fields("email").Value.ToString)
                        ctrlContatoFax = classPrincipal.GetNumericFromString(rs2.Fields("fax").Value.ToString)
                        ctrlContatoTelefone = classPrincipal.GetNumericFromString(rs2.Fields("telefone").Value.ToString)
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
    ''' Clears GroupBox2 before filling it, so values from an earlier meter do not remain. It reads
    ''' the meter from the database named by classPrincipal.strBD_Medicao.
    ''' </summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Integer)
        Dim SQL As String = ""
        Dim rs As New ADODB.Recordset

        classPrincipal.LimparForm(GroupBox2)

        SQL = "SELECT `numero`, `modelo`, `fase_ligacao`, `numero_digitos`, `descricao_tipo_fase` AS `tipo_fase`, `const_kwh`, `ultima_leitura_kwh` "
        SQL &= "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` "
        SQL &= "WHERE `id` = " & pIdMedidor & " "

        If classMySQL.Consultar(SQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                txtNumeroMedidor.Text = rs.Fields("numero").Value.ToString
                txtModeloMedidor.Text = rs.Fields("modelo").Value.ToString
                txtFaseMedidor.Text = rs.Fields("fase_ligacao").Value.ToString
                ' Maps the phase code to a word; codes other than M, B and T leave the field
                ' blank.
                Select Case rs.Fields("tipo_fase").Value.ToString()
                    Case "M" : txtTipoFaseMedidor.Text = "Monofásico"
                    Case "B" : txtTipoFaseMedidor.Text = "Bifásico"
                    Case "T" : txtTipoFaseMedidor.Text = "Trifásico"
                    Case Else : txtTipoFaseMedidor.Text = ""
                End Select
                txtConstanteKwh.Text = rs.Fields("const_kwh").Value.ToString
                txtLeituraKwh.Text = rs.Fields("ultima_leitura_kwh").Value.ToString
                If Not IsDBNull(rs.Fields("numero_digitos").Value) Then
                    ' Left-pads the last reading to the meter's digit count, e.g. "345" on a
                    ' 6-digit meter shows "000345".
                    txtLeituraKwh.Text = txtLeituraKwh.Text.PadLeft(CInt(rs.Fields("numero_digitos").Value), "0"c)
                End If
            End If
        Else
            ' Shown only when the query itself fails; a missing meter row just leaves the fields
            ' empty.
            MsgBox("Ocorreu um erro ao carregar os dados do medidor!", MsgBoxStyle.Exclamation)
        End If

    End Sub

    ''' <summary>
    ''' Disables the form and shows a wait window while LocalizarConsumos fills lvConsumos and the
    ''' highest, lowest and average consumption boxes for the chosen months. The result is then
    ''' charted.
    ''' </summary>
    Private Sub btPesquisar_Click(sender As System.Object, e As System.EventArgs) Handles btPesquisar.Click

        Dim wFrm As New Apoio.UI.frmAguarde

        Me.Enabled = False
        wFrm.Show(Me)

        modFatwin.LocalizarConsumos(txtZLC.Text, lvConsumos, txtGrupo.Text, txtMaiorConsumo.Text, txtMenorConsumo.Text, txtMediaConsumo.Text, txtCodigoUC.Text, 0, txtMeses.Text)

        If lvConsumos.Items.Count > -1 Then
            ' Upper bound Count - 1 gives exactly Count slots; with no items the bound is -1 and
            ' the arrays are empty, so the series are bound to nothing.
            Dim indexes(lvConsumos.Items.Count - 1) As String
            Dim valores01(lvConsumos.Items.Count - 1) As Double
            Dim valores02(lvConsumos.Items.Count - 1) As Double
            Dim i As Double = 0
            For Each consumo As ListViewItem In lvConsumos.Items
                indexes(i) = consumo.SubItems.Item(0).Text

                ' Columns 2 and 3 feed the two chart series, with column 0 as the X label; CDbl
                ' throws if either cell is not numeric text.
                valores01(i) = CDbl(consumo.SubItems.Item(2).Text)
                valores02(i) = CDbl(consumo.SubItems.Item(3).Text)

                i += 1
            Next

            chtConsumo.Series(0).Points.DataBindXY(indexes, valores01)
            chtConsumo.Series(1).Points.DataBindXY(indexes, valores02)
        End If

        wFrm.Close()
        Me.Enabled = True
    End Sub

    ''' <summary>
    ''' Shows only history of this unit under the current protocol, with the user's name looked up
    ''' from nss.usuarios.
    ''' </summary>
    Private Sub CarregaHistorico()
        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim hist As New ListViewItem

        lvHistorico.Items.Clear()

        strSQL = "select data, id_atendimento, historico, (select nome from nss.usuarios where id = id_usuario) as nome_usuario, data_hora_usuario "
        strSQL &= "from os_historico "
        strSQL &= "where id_uc = " & id_uc & " "
        strSQL &= "and `id_atendimento` = " & protocolo & " "

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                Do While Not rs.EOF
                    hist = lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss"))
                    hist.SubItems.Add(rs.Fields("id_atendimento").Value)
                    hist.SubItems.Add(rs.Fields("historico").Value.ToString)
                    hist.SubItems.Add(rs.Fields("nome_usuario").Value.ToString)
                    hist.SubItems.Add(Format(rs.Fields("data_hora_usuario").Value, "dd/MM/yyyy HH:mm:ss"))
                    rs.MoveNext()
                Loop
            End If
        End If
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        CarregaMotivoAfericacao()
    End Sub

    Private Sub btSalvar_Click(sender As System.Object, e As System.EventArgs) Handles btSalvar.Click
        Salvar()
    End Sub

    ''' <summary>
    ''' Checks the requester, the motive and the user's confirmation, in that order, before anything
    ''' is written. After that every step depends on the sub-protocol returned by AbrirOS.
    ''' </summary>
    Private Sub Salvar()

        Dim strSQL As String = ""

        ' Backslashes and quotes in the code are escaped so the code can sit inside a quoted SQL
        ' literal; the description is used as a label in every history line.
        Dim txt As String = classPrincipal.GetValorCampoTabela("descricao", "classificacao_comercial", "id='" & Replace(Replace(codigoClassificacaoComercial, "\", "\\"), "'", "''") & "'", "", True, "")

        Dim strMsg As String = classPrincipal.TestarCampos(txtSolicitante)

        ' TestarCampos returns a non-empty message when the requester field fails its check.
        If strMsg.Length > 0 Then
            MsgBox(strMsg, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If

        If cmbMotivo.SelectedIndex = -1 Then
            MsgBox("Selecione o Motivo!", MsgBoxStyle.Exclamation)
            cmbMotivo.Select()
            ' Opens the list so the user can pick a motive straight away.
            cmbMotivo.DroppedDown = True
            Exit Sub
        End If

        If MsgBox("Deseja salvar os dados?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim intSubProtocolo As Integer = 0

        ' intSubProtocolo is still 0 at this call; the real value is only known after AbrirOS.
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", intSubProtocolo, 0, "", 0, "", 0, "", "")
        subProtocolo = classPrincipal.AbrirOS(protocolo, id_consumidor, codigoClassificacaoComercial, txtSolicitante.Text, txtObs.Text, id_uc, ti, 0, txtTipoFaseMedidor.Text, CInt(Mid(cmbMotivo.Text, 1, 3)), Mid(cmbMotivo.Text, 7), 0, 0, classPrincipal.usuario.id_posto_atendimento, classPrincipal.usuario.ds_posto_atendimento, "")
        intSubProtocolo = subProtocolo
        ' History lines are tagged "{protocol-sub} code-description:", e.g. protocol 1234, sub 2
        ' and code 30.07 give "{1234-2} 30.07-…: INCLUÍDA.".
        classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & txt & ": INCLUÍDA.", id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
        If txtObs.Text.Length > 0 Then
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & txt & ": " & txtObs.Text, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
        End If

        ' Records the meter and reading at opening when either of the two is filled.
        If txtNumeroMedidor.Text <> "" Or txtLeituraKwh.Text <> "" Then
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & txt & ": Medidor Atual: " & Me.txtNumeroMedidor.Text & " Leitura Kwh: " & Me.txtLeituraKwh.Text & ".", id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")
        End If

        If chkData.Checked Then
            strSQL = "INSERT INTO `os_agenda` SET "
            strSQL &= "`protocolo` = " & protocolo & ", "
            strSQL &= "`sub_protocolo` = " & intSubProtocolo & ", "
            ' Formatted as yyyy-MM-dd HH:mm:ss so MySQL reads it as a datetime; the same moment is
            ' written to os_agenda and to the order row.
            strSQL &= "`data_hora` = '" & Format(dtpDataAgendamento.Value, "yyyy-MM-dd HH:mm:ss") & "', "
            strSQL &= "`tempo` = 0 "
            classMySQL.Executar(strSQL, True, True, 0)

            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & subProtocolo & "} " & codigoClassificacaoComercial & "-" & txt & ": AGENDAMENTO: " & Format(dtpDataAgendamento.Value, "dd/MM/yyyy") & " ÀS " & Format(dtpDataAgendamento.Value, "HH:mm:ss"), id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")

            strSQL = "UPDATE `os` SET "
            strSQL &= "`data_agendamento` = '" & Format(dtpDataAgendamento.Value, "yyyy-MM-dd HH:mm:ss") & "' "
            ' The order row is identified by protocol plus sub-protocol.
            strSQL &= "WHERE `id` = " & protocolo & " "
            strSQL &= "AND `id_sub` = " & subProtocolo & " "
            classMySQL.Executar(strSQL, True, True, 0)
        End If

        ' Set before the closing logic below, so Me.Close is not cancelled by FormClosing.
        salvo = True

        Dim ImprimeOrdemServico As Boolean = False
        Dim ImprimeProtocolo As Boolean = False
        If classPrincipal.GetConfig("os.abertura.imprimirDocumentos", False, "", "") Then

            ' Order documents print only when configuration allows and a unit is set. The sketch
            ' variant comes from configuration, defaulting to ImprimeCroquiOS, and a meter swap
            ' (30.10) also prints its follow-up record.
            If id_uc > 0 Then
                Relatorio.UI.modImpressao.ImprimeOS(protocolo, id_uc, txtObs.Text, Me.Text, Me, True, CStr(intSubProtocolo), "uc", False, "")
                Select Case CStr(classPrincipal.GetConfig("sistema.rpt.croqui.SubImpressao", "ImprimeCroquiOS", "", ""))
                    Case "ImprimeCroquiOSSelritra"
                        Relatorio.UI.modImpressao.ImprimeCroquiOSSelritra(protocolo, intSubProtocolo, Me, False)
                    Case Else
                        Relatorio.UI.modImpressao.ImprimeCroquiOS(protocolo, intSubProtocolo, id_uc, Me, False, "uc")
                End Select
                If codigoClassificacaoComercial = "30.10" Then
                    Relatorio.UI.modImpressao.ImprimirRegistroDeAcompanhamentoDeServicoDeTrocaDeMedidor(Me, id_uc, protocolo, intSubProtocolo)
                End If
                ImprimeOrdemServico = True
            End If
        End If

        ' The receipt text joins unit name, CPF/CNPJ, address parts (nulls shown as empty), motive
        ' and, when filled, the observation.
        If classPrincipal.GetConfig("atendimento.ImprimeProtocolo", Nothing, "", "") = "S" Then
            Dim wForm As New Apoio.UI.frmAguarde
            wForm.Show(Me)
            Relatorio.UI.modImpressao.AtendimentoProtocolo(Me, protocolo, subProtocolo, Me.Text, "", True, txtSolicitante.Text, classPrincipal.GetValorCampoTabela("cpf_cnpj", "consumidor", "id = " & id_consumidor, "", True, ""), "Unidade Consumidora: " & classPrincipal.GetValorCampoTabela("nome", "uc", "id = " & id_uc, "", True, "") & " - CPF/CNPJ: " & classPrincipal.GetValorCampoTabela("cpf_cnpj", "consumidor", "id = " & id_consumidor, "", True, "") & " - Endereço: " & classPrincipal.GetValorCampoTabela("CONCAT (IFNULL(endereco,''), ' - ', IFNULL(bairro,''), ' - ', IFNULL(numero,''), ' - ', IFNULL(cidade,'')) AS endereco ", "uc", "id = " & id_uc, "", True, "") & " - Motivo: " & cmbMotivo.Text & IIf(txtObs.Text <> "", " - Observação: " & txtObs.Text, "") & ".", "")
            wForm.Close()
            ImprimeProtocolo = True
        End If

        ' After printing, the form stays open with Save disabled and Cancel renamed "Fechar";
        ' pressing it runs btCancelar_Click, which calls InserirRegistro with "F" again.
        If ImprimeOrdemServico Or ImprimeProtocolo Then
            btSalvar.Enabled = False
            btCancelar.Text = "Fechar"
        Else
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Empty text is ignored, so no blank history line is written.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If txtHistorico.Text.Length > 0 Then
            AddHistorico()
        End If
    End Sub

    ''' <summary>
    ''' Writes the text as order history with the current sub-protocol. It then adds a row to the
    ''' list using server time from GetDataHoraMySQL; the fifth column filled by CarregaHistorico is
    ''' left empty here.
    ''' </summary>
    Private Sub AddHistorico()

        Dim data As Date = classPrincipal.GetDataHoraMySQL

        classPrincipal.GravarHistoricoOs(txtHistorico.Text, id_uc, id_consumidor, 0, protocolo, subProtocolo, "0")

        Dim hist As New ListViewItem
        hist = lvHistorico.Items.Add(Format(data, "dd/MM/yyyy HH:mm:ss"))
        hist.SubItems.Add(protocolo)
        hist.SubItems.Add(txtHistorico.Text)
        hist.SubItems.Add(classPrincipal.usuario.nome)

    End Sub

    ''' <summary>
    ''' Calls InserirRegistro with "F" and sub-protocol 0 without opening an order, then sets salvo
    ''' so the close goes through.
    ''' </summary>
    Private Sub btCancelar_Click(sender As System.Object, e As System.EventArgs) Handles btCancelar.Click
        classPrincipal.InserirRegistro(protocolo, codigoClassificacaoComercial, "F", 0, 0, "", 0, "", 0, "", "")

        salvo = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' Keeps the date picker's enabled state in step with the checkbox that Salvar tests before
    ''' scheduling.
    ''' </summary>
    Private Sub chkData_Click(sender As System.Object, e As System.EventArgs) Handles chkData.Click
        If chkData.Checked Then
            dtpDataAgendamento.Enabled = True
        Else
            dtpDataAgendamento.Enabled = False
        End If
    End Sub
End Class
