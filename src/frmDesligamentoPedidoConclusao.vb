Imports Modulos

''' <summary>
''' Form for closing a service order identified by a protocol and sub-protocol. It loads the order,
''' its meter, its history and the collaborators, then on Concluir or Reprovar writes the outcome to
''' `os`. On approval it also records `os_conclusao`, updates the meter, branch line and UC state,
''' and replaces the list of concluding collaborators.
''' </summary>
Public Class frmDesligamentoPedidoConclusao

    ' Variaveis do formulario
    Private protocolo As String = ""
    ''' <summary>
    ''' Set only by the constructor. Load uses them to fetch the order, and ConcluirOs uses them as
    ''' the WHERE key of every write. They are not read back from the text boxes.
    ''' </summary>
    Private sub_protocolo As Integer = 0

    ''' <summary>
    ''' Filled in Load from configuration. What ConcluirOs actually does depends only on
    ''' chkRetirarMedidor and chkRetirarRamal, which Load presets from these values.
    ''' </summary>
    Private retirarMedidorRamal As Boolean
    Private retirarMedidor As Boolean
    Private retirarRamal As Boolean
    ''' <summary>
    ''' Becomes True only in LocalizarOS, when the `os` row has a non-null id_uc. ConcluirOs refuses
    ''' to approve while it is False, but still allows a rejection.
    ''' </summary>
    Private possuiUc As Boolean = False

    ''' <summary>
    ''' Only stores the keys. All database reads happen later in the Load handler, so a form built
    ''' with an unknown protocol opens with empty fields.
    ''' </summary>
    Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo

    End Sub

    ''' <summary>
    ''' Runs however the form closes, including the Me.Close calls in ConcluirOs. If the owner form
    ''' is named frmOrdemServico, its Pesquisar method is called by name at run time so its list is
    ''' refreshed. Any other owner is only brought to the front.
    ''' </summary>
    Private Sub frmOrdemServicoAgenda_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Me.Owner Is Nothing Then
            Select Case Me.Owner.Name
                Case "frmOrdemServico"
                    CallByName(Me.Owner, "Pesquisar", Microsoft.VisualBasic.CallType.Method)
            End Select

            Me.Owner.BringToFront()
        End If
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Reads which collaborators are tied to this order through the vehicle movement tables. It
    ''' then lists every active collaborator by name and pre-checks the tied ones. It reads
    ''' txtCodigo and txtSubCodigo, so LocalizarOS must have filled them first.
    ''' </summary>
    Private Sub LocalizarColaboradores()
        Dim sSQL As String = "SELECT id_colaborador"

        sSQL = sSQL + " FROM " + classPrincipal.strBD_Veiculos + ".movto_veiculo_det d,"
        sSQL = sSQL + (classPrincipal.strBD_Veiculos + ".movto_veiculo_os o")
        sSQL = (sSQL + " WHERE d.id_movto_veiculo = o.id_movto_veiculo")
        sSQL = sSQL + " and protocolo=" + txtCodigo.Text
        sSQL = (sSQL + " and sub_protocolo=" + txtSubCodigo.Text)

        Dim rsTemp As New ADODB.Recordset
        ' An upper bound of -1 gives an empty array, so aColab.Count is 0 and the matching loop is
        ' skipped when the first query finds nothing.
        Dim aColab(-1) As Integer
        Dim x As Integer = 0

        If (classMySQL.Consultar(sSQL, rsTemp, True, True)) Then

            If (rsTemp.RecordCount > 0) Then
                ' The array is sized from RecordCount, and x fills it in order. This depends on
                ' RecordCount matching the number of rows actually read.
                ReDim aColab(rsTemp.RecordCount - 1)

                Do Until rsTemp.EOF
                    aColab(x) = rsTemp("id_colaborador").Value
                    x = (x + 1)
                    rsTemp.MoveNext()
                Loop
            End If

            rsTemp.Close()
        End If

        sSQL = "select id,nome from " + classPrincipal.strBD_Veiculos + ".colaborador where ativo=1 order by nome"

        Dim ListViewItemLoc As New ListViewItem
        Dim i_idColaborador As String = ""
        Dim i_processa As Boolean = False

        lvColaborador.Items.Clear()

        If (classMySQL.Consultar(sSQL, rsTemp, True, True)) Then

            If (rsTemp.RecordCount > 0) Then
                Do Until rsTemp.EOF
                    i_processa = False
                    ' The id is padded to five digits, e.g. 42 becomes "00042". The comparison
                    ' below mixes an Integer with this String, and VB converts the string to a
                    ' number, so 42 = "00042" is True.
                    i_idColaborador = Format(rsTemp("id").Value, "00000")
                    If (aColab.Count > 0) Then
                        For Each x In aColab
                            If (x = i_idColaborador) Then
                                i_processa = True
                                Exit For
                            End If
                        Next

                    End If

                    If (i_processa) Then

                        ' The padded id becomes the item text, which ConcluirOs later reads as
                        ' SubItems(0) and writes as id_colaborador. Image 0 with a check marks a
                        ' collaborator tied to the order, and image 1 with no check marks the
                        ' others.
                        ListViewItemLoc = lvColaborador.Items.Add(i_idColaborador, 0)
                        ListViewItemLoc.SubItems.Add(rsTemp("nome").Value)
                        ListViewItemLoc.Checked = True
                    Else

                        ListViewItemLoc = lvColaborador.Items.Add(i_idColaborador, 1)
                        ListViewItemLoc.SubItems.Add(rsTemp("nome").Value)
                        ListViewItemLoc.Checked = False
                    End If
                    rsTemp.MoveNext()
                Loop

            End If


        End If

    End Sub

    ''' <summary>
    ''' Loads the `os` row into the header fields. A UC id takes priority over a claimant id for the
    ''' variable code box. The meter id comes from a subquery on `uc` and is used to load the meter.
    ''' </summary>
    Private Sub LocalizarOS(ByVal id_protocolo As String, ByVal id_sub As Integer)

        Dim sSQL As String = "select data," +
            "id_class_comercial, " +
            "descr_class_comercial," +
            "id_uc," +
            "solicitante," +
            "descricao_motivo," +
            "prazo," +
            "ti," +
            "id_uc," +
            "id_reclamante," +
            "nome," +
            "historico," +
            "(select id_medidor from uc where uc.id=id_uc) as id_medidor" +
            " from os" +
            " where id=" + id_protocolo +
            " and id_sub=" & id_sub

        Dim rsTemp As New ADODB.Recordset

        If classMySQL.Consultar(sSQL, rsTemp, True, True) Then
            If rsTemp.RecordCount > 0 Then
                txtCodigo.Text = id_protocolo
                txtSubCodigo.Text = id_sub
                ' This text is parsed back with Convert.ToDateTime in ConcluirOs to check the
                ' conclusion date. Changing its format also changes that check.
                txtDataSolicitacao.Text = Format(rsTemp("data").Value, "dd/MM/yyyy HH:mm:ss")
                txtCodigoComercial.Text = rsTemp("id_class_comercial").Value & ""
                txtDescrCodComercial.Text = rsTemp("descr_class_comercial").Value.ToString
                txtNomeSolicitante.Text = rsTemp("solicitante").Value.ToString
                txtMotivo.Text = rsTemp("descricao_motivo").Value.ToString

                ' With a UC, txtCodigoVar holds the UC id that ConcluirOs uses for every `uc`
                ' update. Without one, it holds the claimant id and possuiUc stays False.
                If Not IsDBNull(rsTemp("id_uc").Value) Then
                    possuiUc = True
                    lblVar.Text = "Código UC:"
                    txtCodigoVar.Text = rsTemp("id_uc").Value
                Else
                    lblVar.Text = "Cód Recl.:"
                    txtCodigoVar.Text = rsTemp("id_reclamante").Value
                End If
                txtDescricaoVar.Text = rsTemp("nome").Value.ToString
                txtTI.Text = rsTemp("ti").Value.ToString
                txtPrazo.Text = rsTemp("prazo").Value
                txtHistorico.Text = rsTemp("historico").Value.ToString

                ' The due date is the creation date plus prazo days, e.g. 10/03 with prazo 5 gives
                ' 15/03. A prazo of zero or less shows the no-deadline text instead.
                If rsTemp("prazo").Value > 0 Then
                    Dim d_dataCriacao As Date = CDate(rsTemp("data").Value)
                    txtDataVencto.Text = Format(d_dataCriacao.AddDays(rsTemp("prazo").Value), "dd/MM/yyyy")
                Else
                    txtDataVencto.Text = "<Sem prazo>"
                End If

                ' The meter is loaded only when the order has both a UC and a meter. Otherwise
                ' txtCodigoMedidor stays empty, and ConcluirOs then skips the reading check and
                ' the meter columns.
                If Not IsDBNull(rsTemp("id_uc").Value) And Not IsDBNull(rsTemp("id_medidor").Value) Then
                    ' Localiza o medidor da UC
                    LocalizarMedidor(rsTemp("id_medidor").Value)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Fills the meter box from the `medidor` table in the strBD_Medicao database. A missing row
    ''' shows a warning and a failed query shows an error. In both cases the fields stay empty.
    ''' </summary>
    Private Sub LocalizarMedidor(ByVal pIdMedidor As Double)
        Dim sSQL As String = ""
        Dim rsMedidor As New ADODB.Recordset

        sSQL = "SELECT descricao_fabricante, modelo, numero, numero_digitos, descricao_tipo_medidor, descricao_tensao, descricao_corrente, const_kwh, ultima_leitura_kwh, lacre_medidor, lacre_caixa, outros_lacres "
        sSQL = sSQL + "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` "
        sSQL = sSQL + "WHERE `id` = " & pIdMedidor & " "

        If classMySQL.Consultar(sSQL, rsMedidor, True, True) Then
            If rsMedidor.RecordCount > 0 Then
                ' Set only when the meter row is found. Whether this box is empty is how
                ' ConcluirOs decides that the order has a meter.
                txtCodigoMedidor.Text = pIdMedidor
                txtMarca.Text = rsMedidor("descricao_fabricante").Value.ToString
                txtModelo.Text = rsMedidor("modelo").Value.ToString
                txtNrMedidor.Text = rsMedidor("numero").Value.ToString
                txtNrDigitos.Text = rsMedidor("numero_digitos").Value.ToString
                txtTipoMedidor.Text = rsMedidor("descricao_tipo_medidor").Value.ToString
                txtTensao.Text = rsMedidor("descricao_tensao").Value.ToString
                txtCorrente.Text = rsMedidor("descricao_corrente").Value.ToString
                txtConstante.Text = rsMedidor("const_kwh").Value.ToString
                txtMedidorLeitura.Text = rsMedidor("ultima_leitura_kwh").Value.ToString
                txtLacreMedidor.Text = rsMedidor("lacre_medidor").Value.ToString
                txtLacreCaixa.Text = rsMedidor("lacre_caixa").Value.ToString
                txtOutrosLacres.Text = rsMedidor("outros_lacres").Value.ToString
            Else
                MsgBox("O medidor '" & pIdMedidor & "' não foi localizado!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Ocorreu um erro ao pesquisar o medidor " & pIdMedidor & "!", MsgBoxStyle.Critical)
        End If

    End Sub


    ''' <summary>
    ''' Escape closes the form through the same path as btFechar, so the FormClosed handler still
    ''' refreshes the owner.
    ''' </summary>
    Private Sub frmDesligamentoPedidoConclusao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' LocalizarOS runs first because ListarHistorico and LocalizarColaboradores build their
    ''' queries from txtCodigo and txtSubCodigo, which it fills. The conclusion date then defaults
    ''' to the value returned by BuscaUltimaDesalocacaoOS.
    ''' </summary>
    Private Sub frmOrdemServicoConclusao_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        LocalizarOS(Me.protocolo, Me.sub_protocolo)
        ListarHistorico()
        LocalizarColaboradores()
        dtpDataConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)

        ' Verifica regras para retirada de medidor ou ramal
        retirarMedidorRamal = classPrincipal.GetConfig("atendimento.30.03.retiradaMedidorRamal", True, "", "")
        ' When withdrawal is required, RetiradaRamal wins over RetiradaMedidor. Branch true checks
        ' both boxes, branch false with meter true checks only the meter, and both false checks
        ' neither. Setting chkRetirarRamal to True also fires its CheckedChanged handler, which
        ' locks the meter box.
        If retirarMedidorRamal Then
            ' Retirada de medidor e ramal é obrigatória
            ' Verifica qual deve ser retirado (ramal ou medidor)
            retirarMedidor = classPrincipal.GetConfig("atendimento.30.03.RetiradaMedidor", True, "", "")
            retirarRamal = classPrincipal.GetConfig("atendimento.30.03.RetiradaRamal", True, "", "")
            If retirarRamal Then
                ' Only the field changes here. The checkboxes for this case are set at the second
                ' retirarRamal test below.
                retirarMedidor = True
            Else
                If retirarMedidor Then
                    chkRetirarMedidor.Checked = True
                Else
                    chkRetirarMedidor.Checked = False
                End If
            End If
            If retirarRamal Then
                chkRetirarMedidor.Checked = True
                chkRetirarRamal.Checked = True
            End If
        Else
            ' When withdrawal is not required, both boxes start unchecked and editable, so the
            ' user chooses what is withdrawn.
            chkRetirarMedidor.Checked = False
            chkRetirarMedidor.Enabled = True
            chkRetirarMedidor.Visible = True
            chkRetirarRamal.Checked = False
            chkRetirarRamal.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Finds the `os_agenda` row using the form's protocolo and sub_protocolo fields.
    ''' GetValorCampoTabela defaults to 0, which leaves the list empty. Otherwise it lists that
    ''' agenda's notes, newest first.
    ''' </summary>
    Private Sub ListarNotasServico(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        Dim sSQL As String = ""
        Dim rsTemp As New ADODB.Recordset

        lvNotasServico.Items.Clear()

        Dim idOsAgenda As Integer = classPrincipal.GetValorCampoTabela("`id`", "`os_agenda`", "`protocolo` = " & protocolo & " AND `sub_protocolo` = " & sub_protocolo, 0, True, "")

        If idOsAgenda > 0 Then
            sSQL = "SELECT `id`, `data_hora`, `descricao` "
            sSQL = sSQL & "FROM `os_agenda_notas` "
            sSQL = sSQL & "WHERE `id_os_agenda` = " & idOsAgenda & " "
            sSQL = sSQL & "ORDER BY `data_hora` DESC "

            If classMySQL.Consultar(sSQL, rsTemp, True, True) Then
                While Not rsTemp.EOF
                    lvNotasServico.Items.Add(rsTemp("id").Value)
                    ' Items(Count - 1) is the item just added. Each row gets the note id, then the
                    ' date and the time split from the same data_hora value, then the description.
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(rsTemp("data_hora").Value, "dd/MM/yyyy"))
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(Format(rsTemp("data_hora").Value, "HH:mm:ss"))
                    lvNotasServico.Items(lvNotasServico.Items.Count - 1).SubItems.Add(rsTemp("descricao").Value.ToString)

                    rsTemp.MoveNext()
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the order's history newest first, keyed on txtCodigo only, so the sub-protocol does
    ''' not filter it. It must run after LocalizarOS has filled txtCodigo.
    ''' </summary>
    Private Sub ListarHistorico()
        Dim sSQL As String = ""
        Dim rsTemp As New ADODB.Recordset

        lvHistorico.Items.Clear()

        sSQL = "SELECT `data`, `historico` "
        sSQL = sSQL & "FROM `os_historico` "
        sSQL = sSQL & "WHERE `id_atendimento` = " & txtCodigo.Text & " "
        sSQL = sSQL & "ORDER BY `data` DESC "

        If classMySQL.Consultar(sSQL, rsTemp, True, True) Then
            While Not rsTemp.EOF
                lvHistorico.Items.Add(Format(rsTemp("data").Value, "dd/MM/yyyy"))
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(Format(rsTemp("data").Value, "HH:mm:ss"))
                lvHistorico.Items(lvHistorico.Items.Count - 1).SubItems.Add(rsTemp("historico").Value.ToString)

                rsTemp.MoveNext()
            End While
        End If
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both buttons share ConcluirOs. The flag only changes status_sub, the rejection record and
    ''' whether the approval steps run.
    ''' </summary>
    Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click
        ConcluirOs(True) 'True = Concluir
    End Sub

    Private Sub btReprovar_Click(sender As System.Object, e As System.EventArgs) Handles btReprovar.Click
        ConcluirOs(False) 'False = Reprovar
    End Sub

    ''' <summary>
    ''' The steps run in this order: confirm, validate, update `os`, then either record the
    ''' rejection or do the approval writes. Validation failures return with the form open. Once the
    ''' `os` update has been attempted, every path ends by closing the form.
    ''' </summary>
    Private Sub ConcluirOs(ByVal aprovada As Boolean)
        ' Tenta concluir a Ordem de Serviço
        Dim result As DialogResult = MessageBox.Show("Tem certeza que deseja " & If(aprovada = True, "concluir", "reprovar") & " esta Ordem de Serviço com a data de " & Me.dtpDataConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), "Confirmação de Importação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If result = DialogResult.No Then
            Return 'Aborta, abortar, abortar. 
        End If

        ' A reading is required only when a meter was loaded. The IIf guard on the reading further
        ' down therefore only matters if this check changes.
        If txtCodigoMedidor.Text <> "" And txtMedidorLeitura.Text.Length <= 0 Then
            MsgBox("É necessário informar a leitura atual do medidor.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtMedidorLeitura.Focus()
            Return 'aborta a conclusao
        End If

        'valida se pelo menos um colaborador foi informado.
        If Me.lvColaborador.CheckedItems.Count < 1 Then
            If MsgBox("Nenhum colocaborador foi selecionado para a conclusão." & vbCrLf & vbCrLf & "Deseja salvar mesmo assim?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Atenção.") = MsgBoxResult.No Then
                Return 'Aborta, abortar, abortar. 
            End If
        End If

        ' The conclusion must not be earlier than the opening date shown in txtDataSolicitacao,
        ' e.g. opened 10/03 14:00 and concluded 10/03 13:59 is refused.
        If dtpDataConclusao.Value < Convert.ToDateTime(Me.txtDataSolicitacao.Text) Then
            MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
            Return 'aborta a conclusao
        End If

        ' A rejection goes ahead without a UC, but an approval needs one because the UC updates
        ' below key on txtCodigoVar.
        If aprovada And Not possuiUc Then
            MsgBox("Esta OS não possui unidade consumidora e não pode ser concluída.", MsgBoxStyle.Exclamation, "Atenção")
            Return 'aborta a conclusao
        End If

        Dim sSQL As String = ""
        ' Defaults to 0 when the `uc` row has no value. This id goes into `os_conclusao` and is
        ' the key of the `ramal` update.
        Dim id_ramal As Double = classPrincipal.GetValorCampoTabela("id_ramal", "uc", "id=" & txtCodigoVar.Text, 0, True, "")

        sSQL = "UPDATE `os` SET "
        sSQL = sSQL & "`data_conclusao` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
        ' MySQL applies single-table UPDATE assignments left to right. data_conclusao is already
        ' set to the chosen date when this copies it, so a rejection stores the same timestamp in
        ' both columns.
        If aprovada = False Then
            'desconsidera a data de conclusão.
            sSQL = sSQL & "`data_reprovacao` = `data_conclusao`, "
        End If
        ' Both outcomes close the order. Only status_sub tells an approval from a rejection.
        sSQL = sSQL & "`status` = 'Concluída', "
        If aprovada = True Then
            sSQL = sSQL & "`status_sub` = 'Aprovada' "
        Else
            sSQL = sSQL & "`status_sub` = 'Reprovada' "
        End If
        sSQL = sSQL & "WHERE `id` = " & protocolo & " "
        sSQL = sSQL & "AND `id_sub` = " & sub_protocolo & " "

        ' Everything after this depends on the `os` update succeeding. If it fails, only the error
        ' message is shown before the form closes.
        If classMySQL.Executar(sSQL, True, True, 0) Then
            'Grava o motivo da reprovação 
            If aprovada = False Then
                Dim motivo As String
                ' InputBox returns an empty string on Cancel too, so a cancelled prompt is saved
                ' with the placeholder text rather than aborting.
                motivo = InputBox("Por favor, digite o motivo da reprovação:", "Motivo da Reprovação")

                If Trim(motivo) = "" Then
                    motivo = "<MOTIVO NÃO INFORMADO>"
                End If

                sSQL = "INSERT "
                sSQL = sSQL & "INTO `os_reprovacao` SET "
                sSQL = sSQL & "`protocolo` = " & protocolo & ", "
                sSQL = sSQL & "`sub_protocolo` = " & sub_protocolo & ", "
                sSQL = sSQL & "`motivo` = '" & classPrincipal.SetStringMySql(motivo, True) & "', "
                sSQL = sSQL & "`data_hora` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
                ' Copies the data_hora assigned just above, so both columns hold the chosen
                ' conclusion date.
                sSQL = sSQL & "`data_hora_usuario` = `data_hora`, "
                sSQL = sSQL & "`id_usuario` = " & classPrincipal.usuario.id & " "

                ' The order is already marked as rejected at this point. A failure here only warns
                ' and is not undone.
                If classMySQL.Executar(sSQL, True, True, 0) = False Then
                    MsgBox("Ocorreu um erro ao gravar o motivo da reprovação!", MsgBoxStyle.Exclamation)
                End If
            Else
                ' Limpa registros na tabela de conclusão
                classMySQL.Executar("delete from os_conclusao where id=" + txtCodigo.Text + " and id_sub=" + txtSubCodigo.Text, True, True, 0)

                sSQL = "insert into os_conclusao set "
                sSQL = sSQL + "id=" & protocolo & ","
                sSQL = sSQL + "id_sub=" & sub_protocolo & ","
                sSQL = sSQL + "data='" & Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "', "
                sSQL = sSQL + "id_class_comercial='" & classPrincipal.SetStringMySql(txtCodigoComercial.Text, True) + "',"
                sSQL = sSQL + "descr_class_comercial='" & classPrincipal.SetStringMySql(txtDescrCodComercial.Text, True) + "',"
                sSQL = sSQL + "historico='" & classPrincipal.SetStringMySql(txtObservacao.Text, True) + "',"


                ' Meter columns are added only when a meter was loaded. Every fragment ends with a
                ' comma because more columns always follow.
                If txtCodigoMedidor.Text <> "" Then
                    sSQL = sSQL + "id_medidor = " & txtCodigoMedidor.Text & ", "
                    sSQL = sSQL + "medidor_marca = '" & classPrincipal.SetStringMySql(txtMarca.Text, True) & "', "
                    sSQL = sSQL + "medidor_modelo = '" & classPrincipal.SetStringMySql(txtModelo.Text, True) & "', "
                    sSQL = sSQL + "medidor_numero = '" & classPrincipal.SetStringMySql(txtNrMedidor.Text, True) & "', "
                    ' A blank digit count falls back to the length of the trimmed meter number,
                    ' e.g. "A12345" gives 6.
                    sSQL = sSQL & "medidor_num_digitos = " & IIf(txtNrDigitos.Text = "", Len(Trim(txtNrMedidor.Text)), txtNrDigitos.Text) & ", "
                    sSQL = sSQL & "medidor_tensao = '" & classPrincipal.SetStringMySql(txtTensao.Text, True) & "', "
                    sSQL = sSQL & "medidor_corrente = '" & classPrincipal.SetStringMySql(txtCorrente.Text, True) & "', "
                    sSQL = sSQL & "medidor_constante = " & classPrincipal.SetDoubleMySql(txtConstante.Text) & ", "
                    sSQL = sSQL & "medidor_leitura_kwh=" + classPrincipal.SetDoubleMySql(IIf(txtMedidorLeitura.Text.Length > 0, txtMedidorLeitura.Text, 0)) + ","
                    sSQL = sSQL & "medidor_lacre = '" & classPrincipal.SetStringMySql(txtLacreMedidor.Text, True) & "', "
                    sSQL = sSQL & "medidor_lacre_caixa = '" & classPrincipal.SetStringMySql(txtLacreCaixa.Text, True) & "', "
                    sSQL = sSQL & "medidor_outros_lacres = '" & classPrincipal.SetStringMySql(txtOutrosLacres.Text, True) & "', "
                End If

                ' Only the last fragment, data_hora_usuario, has no trailing comma. New columns
                ' must go before it or the statement breaks.
                sSQL = (sSQL + "id_ramal=" + classPrincipal.SetDoubleMySql(id_ramal) + ",")
                sSQL = (sSQL + "id_usuario=" + classPrincipal.usuario.id.ToString + ",")
                sSQL = (sSQL + "data_hora_usuario='" + Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") + "'")
                ' The result is not checked, so a failed `os_conclusao` insert does not stop the
                ' withdrawal steps.
                classMySQL.Executar(sSQL, True, True, 0)

                ' Se for pra retirar medidor executa
                If chkRetirarMedidor.Checked And IsNumeric(txtCodigoMedidor.Text) Then
                    ' Gera auditoria inicial - MEDIDOR
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", txtCodigoMedidor.Text, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Monta string de atualização
                    sSQL = "UPDATE `" & classPrincipal.strBD_Medicao & "`.`medidor` SET "
                    ' The SalvarAuditoria calls with "O" before and "U" after bracket this update.
                    ' Any new change to the meter row belongs between them.
                    sSQL = sSQL & "`situacao` = 'V' "
                    sSQL = sSQL & "WHERE `id` = " & txtCodigoMedidor.Text & " "

                    ' Executa string de atualização
                    classMySQL.Executar(sSQL, True, True, 0)

                    ' Gera auditoria final - MEDIDOR
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", txtCodigoMedidor.Text, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Grava Historico da OS - Medidor Retirado
                    classPrincipal.GravarHistoricoOs("Medidor Código " & txtCodigoMedidor.Text & " retirado.", CInt(txtCodigoVar.Text), classPrincipal.GetValorCampoTabela("id_consumidor", "uc", "id=" & txtCodigoVar.Text, 0, True, ""), 0, txtCodigo.Text, CInt(txtSubCodigo.Text), "0")

                    ' The phase defaults to a single space when the meter has none. The UC and
                    ' consumer are read from `os` by protocolo only, without the sub-protocol.
                    Dim m_fase As String = classPrincipal.GetValorCampoTabela("descricao_tipo_fase", classPrincipal.strBD_Medicao + ".`medidor`", "id = " & txtCodigoMedidor.Text, " ", True, "")
                    Dim m_codUc As Integer = classPrincipal.GetValorCampoTabela("id_uc", "os", "id=" & protocolo, 0, True, "")
                    Dim m_codConsumidor As Integer = classPrincipal.GetValorCampoTabela("id_consumidor", "os", "id=" & protocolo, 0, True, "")
                    ' Passes the meter's type, classification, TI and the conclusion date as the
                    ' picker's text to SalvarRelMedidores for this order.
                    SalvarRelMedidores(protocolo, sub_protocolo, txtCodigoMedidor.Text, m_codUc, m_codConsumidor, -1, m_fase, txtTipoMedidor.Text, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtTI.Text, dtpDataConclusao.Text)
                End If

                ' With the branch line withdrawn, the UC goes to situacao 'I' and loses its
                ' id_ramal. Without it, the else branch sets situacao 'D' and keeps the line. Both
                ' clear the meter columns only when chkRetirarMedidor is checked.
                If chkRetirarRamal.Checked Then
                    ' Gera auditoria inicial - RAMAL
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.ramal", id_ramal, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Monta string de atualização
                    sSQL = "UPDATE `" & classPrincipal.strBD_Medicao & "`.`ramal` SET "
                    sSQL = sSQL & "`situacao` = 'D', "
                    ' The line's deactivation keeps the full timestamp, while the UC's
                    ' data_desligamento below stores only the date.
                    sSQL = sSQL & "`data_desativacao` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss") & "' "
                    sSQL = sSQL & "WHERE `id` = " & id_ramal & " "

                    ' Executa string de atualização
                    If Not classMySQL.Executar(sSQL, True, True, 0) Then
                        ' Returning here skips the UC update, the collaborator list and the final
                        ' history line, but the `os` and `os_conclusao` writes already done stay
                        ' in place.
                        MsgBox("Ocorreu um erro ao atualizar o ramal!", MsgBoxStyle.Critical)
                        Me.Close()
                        Return
                    End If

                    ' Gera auditoria final - RAMAL
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.ramal", id_ramal, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Atualiza Situação do Ramal 
                    modFatwin.FW_AtualizaSituacaoUnidade(CInt(txtCodigoVar.Text), "I", dtpDataConclusao.Value, "OS", IIf(chkRetirarMedidor.Checked, "S", "N"), txtMedidorLeitura.Text)

                    ' Grava historico do ramal na FW_UC
                    classFatWin.FW_AtualizaHistoricoUnidade(txtCodigoVar.Text, "[" & Format(dtpDataConclusao.Value, "dd/MM/yyyy") & "]: DESATIVADO: " & protocolo & "/" & sub_protocolo)

                    ' Gera auditoria inicial - UC
                    classPrincipal.SalvarAuditoria("uc", txtCodigoVar.Text, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' The UC is switched to 'I' and detached from its line by setting id_ramal to
                    ' 0, inside the same "O" and "U" audit pair as the other updates.
                    sSQL = "UPDATE `uc` SET "
                    sSQL = sSQL & "`situacao` = 'I', "
                    sSQL = sSQL & "`id_ramal` = 0, "
                    If chkRetirarMedidor.Checked = True Then
                        ' Nulling both meter columns keeps the UC from still pointing at a meter
                        ' that was just marked 'V'.
                        sSQL = sSQL & "`id_medidor` = NULL, `numero_medidor` = NULL, "
                    End If
                    ' Formatted as date only, e.g. 15/03 14:30 is stored as 2024-03-15 style
                    ' yyyy-MM-dd with no time.
                    sSQL = sSQL & "`data_desligamento` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd") & "' "
                    sSQL = sSQL & "WHERE `id` = " & txtCodigoVar.Text & " "

                    ' Same early exit as the line update. The UC audit "U" entry and the later
                    ' steps are skipped.
                    If Not classMySQL.Executar(sSQL, True, True, 0) Then
                        MsgBox("Ocorreu um erro ao atualizar a UC!", MsgBoxStyle.Critical)
                        Me.Close()
                        Return
                    End If

                    ' Gera auditoria final - UC
                    classPrincipal.SalvarAuditoria("uc", txtCodigoVar.Text, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Grava Historico da OS - UC Desativada
                    classPrincipal.GravarHistoricoOs("Ramal retirado. UC DESATIVADA", CInt(txtCodigoVar.Text), classPrincipal.GetValorCampoTabela("id_consumidor", "uc", "id=" & txtCodigoVar.Text, 0, True, ""), 0, txtCodigo.Text, CInt(txtSubCodigo.Text), "0")
                Else
                    ' Atualiza Situação do Ramal 
                    modFatwin.FW_AtualizaSituacaoUnidade(CInt(txtCodigoVar.Text), "D", dtpDataConclusao.Value, "OS", IIf(chkRetirarMedidor.Checked, "S", "N"), IIf(IsNumeric(txtMedidorLeitura.Text), txtMedidorLeitura.Text, 0))

                    ' Grava historico do ramal na FW_UC
                    classFatWin.FW_AtualizaHistoricoUnidade(txtCodigoVar.Text, "[" & Format(dtpDataConclusao.Value, "dd/MM/yyyy") & "]: DESLIGADO: " & protocolo & "/" & sub_protocolo)

                    ' Gera auditoria inicial - UC
                    classPrincipal.SalvarAuditoria("uc", txtCodigoVar.Text, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Unlike the withdrawn case, the UC keeps its id_ramal and only its situacao
                    ' and disconnection date change.
                    sSQL = "UPDATE `uc` SET "
                    sSQL = sSQL & "`situacao` = 'D', "
                    If chkRetirarMedidor.Checked = True Then
                        sSQL = sSQL & "`id_medidor` = NULL, `numero_medidor` = NULL, "
                    End If
                    sSQL = sSQL & "`data_desligamento` = '" & Format(dtpDataConclusao.Value, "yyyy-MM-dd") & "' "
                    sSQL = sSQL & "WHERE `id` = " & txtCodigoVar.Text & " "

                    ' On failure the collaborator list and the final history entry are skipped,
                    ' and the form closes.
                    If Not classMySQL.Executar(sSQL, True, True, 0) Then
                        MsgBox("Ocorreu um erro ao atualizar a UC!", MsgBoxStyle.Critical)
                        Me.Close()
                        Return
                    End If

                    ' Gera auditoria final - UC
                    classPrincipal.SalvarAuditoria("uc", txtCodigoVar.Text, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

                    ' Grava Historico da OS - UC Desligada
                    classPrincipal.GravarHistoricoOs("Ramal não retirado. UC DESLIGADA", CInt(txtCodigoVar.Text), classPrincipal.GetValorCampoTabela("id_consumidor", "uc", "id=" & txtCodigoVar.Text, 0, True, ""), 0, txtCodigo.Text, CInt(txtSubCodigo.Text), "0")
                End If

                '  ATUALIZA COLABORADORES RESPONSÁVEIS QUE CONCLUÍRAM AS ATIVIDADES
                classMySQL.Executar("delete from os_conclusao_colaborador where id=" + txtCodigo.Text + " and id_sub=" + txtSubCodigo.Text, True, True, 0)

                ' Delete-then-insert replaces the collaborator set each time. SubItems(0) is the
                ' item text, so a padded id like "00042" is written unquoted and MySQL reads it as
                ' the number 42.
                For Each i As ListViewItem In Me.lvColaborador.CheckedItems
                    sSQL = (("INSERT INTO `os_conclusao_colaborador` SET " &
                                "`id` = " & txtCodigo.Text & ", " &
                                "`id_sub` = " & txtSubCodigo.Text & ", " &
                                "`id_colaborador` = " & i.SubItems(0).Text & ", " &
                                "`nome` = '" & classPrincipal.SetStringMySql(i.SubItems(1).Text, True) & "' "))
                    ' Each insert's result is ignored, so a failed row does not stop the others.
                    classMySQL.Executar(sSQL, True, True, 0)
                Next

                ' Grava Historico da OS - Concluida
                classPrincipal.GravarHistoricoOs("ORDEM DE SERVIÇO CONCLUÍDA", CInt(txtCodigoVar.Text), 0, 0, txtCodigo.Text, sub_protocolo, "0")

                ' ATUALIZA RETIRADA DE MEDIDOR NO FATWIN.
                If classPrincipal.GetConfig("integracao.Atualizar.Medidor", Nothing, "", "") = "S" And
                    chkRetirarMedidor.Checked Then
                    ' The external meter update needs the integration setting "S", a checked meter
                    ' box and a numeric meter code. Without all three, only the local tables
                    ' change.
                    If IsNumeric(txtCodigoMedidor.Text) Then
                        ' situacao 7 = retirado em campo
                        FW_AtualizaMedidor(txtCodigoMedidor.Text, 7)
                        ' Links the withdrawn meter to the UC in the external system and sends the
                        ' same DESLIGADO history text format used for the unit.
                        FW_AtualizaMedidorUnidadeConsumidora(txtCodigoMedidor.Text, txtCodigoVar.Text, 1, protocolo, sub_protocolo, "[" & Format(dtpDataConclusao.Value, "dd/MM/yyyy") & "]: DESLIGADO: " & protocolo & "/" & sub_protocolo)
                    End If
                End If
            End If

        Else
            ' The order stays open in `os`, but the form still closes below.
            MsgBox("Ocorreu um erro ao concluir a OS!", MsgBoxStyle.Critical)
        End If

        ' Closing raises FormClosed, which refreshes a frmOrdemServico owner and disposes this
        ' form.
        Me.Close()

    End Sub

    ''' <summary>
    ''' Withdrawing the branch line forces meter withdrawal and locks that box. Unchecking only
    ''' unlocks it and leaves it checked.
    ''' </summary>
    Private Sub chkRetirarRamal_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRetirarRamal.CheckedChanged
        If chkRetirarRamal.Checked = True Then
            chkRetirarMedidor.Checked = True
            chkRetirarMedidor.Enabled = False
        Else
            chkRetirarMedidor.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Checking this forces and locks both withdrawal boxes. Setting chkRetirarRamal also runs its
    ''' own handler first. Unchecking re-enables both boxes but leaves their checked values
    ''' unchanged.
    ''' </summary>
    Private Sub chkExcluirSGD_CheckedChanged(sender As Object, e As EventArgs) Handles chkExcluirSGD.CheckedChanged
        If chkExcluirSGD.Checked = True Then
            chkRetirarMedidor.Checked = True
            chkRetirarRamal.Checked = True
            chkRetirarRamal.Enabled = False
            chkRetirarMedidor.Enabled = False
        Else
            chkRetirarRamal.Enabled = True
            chkRetirarMedidor.Enabled = True
        End If
    End Sub
End Class
