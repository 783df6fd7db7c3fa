Imports Modulos
Imports MelreLia.modPrincipal

Partial Public Class frmOrdemServicoConclusaoAltCarga
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Keeps the order key in the form's protocolo and sub_protocolo fields, which the Load
    ''' handler, ConcluirOs and btConcluir_Click all read. The key is set once here and not changed
    ''' afterwards.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    ''' <summary>
    ''' Preenche o cabeçalho com a OS pId-pIdSub, o tipo de fase do medidor instalado na UC e o ramal
    ''' da UC; sem linha, os campos ficam como estão.
    ''' </summary>
    Private Sub LocalizarOS(ByVal pId As String, ByVal pIdSub As Integer)
        ' The LEFT JOIN still returns the order row when it has no UC, with the uc columns null.
        ' The subquery reads the phase description of the meter the UC points to, from the
        ' metering database named by strBD_Medicao. The two ? are bound in order to pId and
        ' pIdSub.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`data`, `os`.`id_class_comercial`, `os`.`descr_class_comercial`, `os`.`solicitante`, `os`.`descricao_motivo`, `os`.`prazo`, `os`.`ti`, `os`.`id_uc`, `os`.`id_reclamante`, `os`.`nome`, `os`.`historico`, `uc`.`id_ramal`, " &
                                                                  "(SELECT `descricao_tipo_fase` FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `medidor`.`id` = `uc`.`id_medidor`) AS `descricao_tipo_fase` " &
                                                                  "FROM `os` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", pId, pIdSub)

        ' No matching order leaves every header field untouched, so the form opens blank rather
        ' than failing.
        If Not rs.EOF Then
            txtCodigo.Text = pId
            txtSubCodigo.Text = pIdSub
            ' The request time is shown with seconds, while the due date below is shown without a
            ' time.
            txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
            ' Appending "" turns a DBNull code into empty text instead of failing the assignment.
            txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value & ""
            txtDescrCodComercial.Text = rs.Fields("descr_class_comercial").Value.ToString
            txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
            txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
            ' An order tied to a UC shows the UC code. Otherwise the label and code switch to the
            ' claimant, so txtCodigoVar holds different kinds of id depending on the order.
            If Not IsDBNull(rs.Fields("id_uc").Value) Then
                lblVar.Text = "Código UC:"
                txtCodigoVar.Text = rs.Fields("id_uc").Value
            Else
                lblVar.Text = "Cód Recl.:"
                txtCodigoVar.Text = rs.Fields("id_reclamante").Value.ToString
            End If
            txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
            txtTI.Text = rs.Fields("ti").Value.ToString
            txtPrazo.Text = rs.Fields("prazo").Value & ""
            txtHistorico.Text = rs.Fields("historico").Value.ToString
            ' The due date is the request date plus prazo days, e.g. a prazo of 5 gives the date
            ' five days after the request. Blank, zero or non-numeric prazo gives Val 0 and shows
            ' the no-deadline text instead.
            If Val(txtPrazo.Text) > 0 Then
                txtDataVencto.Text = Format(CDate(rs.Fields("data").Value).AddDays(Val(txtPrazo.Text)), "dd/MM/yyyy")
            Else
                txtDataVencto.Text = "<Sem prazo>"
            End If
            txtDescricao_Tipo_Fase.Text = rs.Fields("descricao_tipo_fase").Value.ToString
            ' Val of a null id_ramal plus "" is 0, so LocalizarRamal is called only with a
            ' positive service line id.
            If Val(rs.Fields("id_ramal").Value & "") > 0 Then LocalizarRamal(rs.Fields("id_ramal").Value)
        End If
    End Sub

    ''' <summary>
    ''' Conclui a OS na data de dtpConclusao. Reprovada, grava o motivo em os_reprovacao; aprovada,
    ''' grava na UC a fase, as fases de ligação e, quando marcados, o novo medidor e o novo ramal;
    ''' o medidor retirado fica vago, o novo instalado (ambos em rel_medidores) e o ramal trocado desativado.
    ''' </summary>
    Private Sub ConcluirOs(ByVal aprovada As Boolean, ByVal motivo As String)
        ' One timestamp in MySQL format is taken from dtpConclusao and reused for every write
        ' below, so the order, rejection, history and conclusion rows all carry the same moment.
        Dim strData As String = Format(dtpConclusao.Value, "yyyy-MM-dd HH:mm:ss")
        Dim strStatusSub As String = IIf(aprovada, "Aprovada", "Reprovada")

        ' strStatusSub is bound twice: once for the IF test and once for status_sub. MySQL applies
        ' single-table SET assignments left to right, so data_conclusao already holds the new time
        ' when the IF reads it. A rejection therefore sets data_reprovacao to strData, and an
        ' approval keeps the old value.
        classMySQL.ExecutarParametros("UPDATE `os` SET `data_conclusao` = ?, `data_reprovacao` = IF(? = 'Reprovada', `data_conclusao`, `data_reprovacao`), `status` = 'Concluída', `status_sub` = ? WHERE `id` = ? AND `id_sub` = ?",
                                      strData, strStatusSub, strStatusSub, protocolo, sub_protocolo)
        If Not aprovada Then
            ' The same timestamp fills both data_hora and data_hora_usuario, and the reason is
            ' stored as typed.
            classMySQL.ExecutarParametros("INSERT INTO `os_reprovacao` (`protocolo`, `sub_protocolo`, `motivo`, `data_hora`, `data_hora_usuario`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?)", protocolo, sub_protocolo, motivo, strData, strData, classPrincipal.usuario.id)
        End If

        ' Reads the order's UC, consumer, claimant and new-connection ids after the status update,
        ' for the history entries and UC writes below.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id_uc`, `id_consumidor`, `id_reclamante`, `uc_nova_ligacao` FROM `os` WHERE `id` = ? AND `id_sub` = ?", protocolo, sub_protocolo)
        ' Appending "" before Val makes a null id become 0. A uc of 0 is what later skips all UC
        ' changes.
        Dim uc As Integer = Val(rs.Fields("id_uc").Value & "")
        Dim consumidor As Integer = Val(rs.Fields("id_consumidor").Value & "")
        Dim reclamante As Integer = Val(rs.Fields("id_reclamante").Value & "")
        ' nova_ligacao holds Val's number as text, e.g. a null column gives "0".
        Dim nova_ligacao As String = Val(rs.Fields("uc_nova_ligacao").Value & "")

        ' For protocol 123, sub 1, this writes text like "{123-1} code-description: CONCLUÍDA C/
        ' REPROVAÇÃO: reason". An approval writes "C/ APROVAÇÃO" instead.
        classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": CONCLUÍDA " & IIf(aprovada, "C/ APROVAÇÃO", "C/ REPROVAÇÃO: " & motivo), uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
        ' The free-text observation becomes a second, separate history entry, and only when
        ' something was typed.
        If txtOBS.Text.Length > 0 Then
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": " & txtOBS.Text, uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
        End If

        ' One os_conclusao row is written for approvals and rejections alike, with procedente 1 or
        ' 0. Val turns a blank meter or service line code into 0, while the reading and seals are
        ' stored as the raw text.
        classMySQL.ExecutarParametros("INSERT INTO `os_conclusao` (`id`, `id_sub`, `data`, `id_class_comercial`, `descr_class_comercial`, `historico`, `justificativa`, `procedente`, `data_hora_usuario`, `medidor_lacre_caixa`, `medidor_lacre`, `medidor_outros_lacres`, `id_medidor`, `medidor_numero`, `medidor_leitura_kwh`, `id_ramal`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)",
                                      protocolo, sub_protocolo, strData, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtOBS.Text, txtJustificativa.Text, IIf(aprovada, 1, 0), strData, txtLacreCaixa.Text, txtLacreMedidor.Text, txtOutrosLacres.Text, Val(txtCodigoMedidor.Text), txtNrMedidor.Text, txtMedidorLeitura.Text, Val(txtCodigoRamal.Text), classPrincipal.usuario.id)

        ' The UC and meter tables change only for an approved order that is linked to a UC.
        ' Rejections and claimant-only orders stop after the conclusion row.
        If aprovada And uc > 0 Then
            ' tipo_fase da UC é M, B ou T (Monofásico, Bifásico, Trifásico)
            classMySQL.ExecutarParametros("UPDATE `uc` SET `tipo_fase` = ?, `fase_ligacao` = ? WHERE `id` = ?", Strings.Left(cmbFaseUC.Text, 1), IIf(chkFaseA.Checked, "A", "") & IIf(chkFaseB.Checked, "B", "") & IIf(chkFaseC.Checked, "C", "") & IIf(chkFaseN.Checked, "N", ""), uc)
            ' The meter swap runs only when the user ticked it. btConcluir_Click has already
            ' required a new meter code and both readings in that case.
            If chkTrocaMedidor.Checked Then
                ' The current meter is read before the next UPDATE overwrites it; reversing the
                ' two steps would record the new meter as the removed one. A UC with no meter
                ' yields the default 0.
                Dim medidor_retirado As Long = classPrincipal.GetValorCampoTabela("id_medidor", "uc", "`id` = " & uc, 0, True, "")
                ' The UC takes both the new meter's id and its number, so the two columns stay in
                ' step.
                classMySQL.ExecutarParametros("UPDATE `uc` SET `id_medidor` = ?, `numero_medidor` = ? WHERE `id` = ?", txtCodigoMedidor.Text, txtNrMedidor.Text, uc)
                ' The history line records both meters with their readings, the removed one with
                ' txtUltimaLeitura.
                classPrincipal.GravarHistoricoOs("Medidor Código " & medidor_retirado & " retirado com a leitura " & txtUltimaLeitura.Text & "; medidor Código " & txtCodigoMedidor.Text & " instalado com a leitura " & txtMedidorLeitura.Text & ".", uc, consumidor, reclamante, protocolo, sub_protocolo, nova_ligacao)
                ' O medidor retirado fica vago ('V') com a última leitura; o novo, instalado ('I') com a leitura da instalação
                For Each med In {(medidor_retirado, "V", txtUltimaLeitura.Text, -1), (CLng(txtCodigoMedidor.Text), "I", txtMedidorLeitura.Text, 1)}
                    ' SalvarAuditoria is called with "O" before the meter UPDATE and with "U"
                    ' after it, so the two calls bracket the change to each meter row.
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", med.Item1, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
                    ' Phase and type descriptions are read before the update and passed on to
                    ' SalvarRelMedidores for this meter.
                    Dim rsMedidor As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `descricao_tipo_fase`, `descricao_tipo_medidor` FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` = ?", med.Item1)
                    ' The removed meter gets 'V' and the last reading, the installed one 'I' and
                    ' the installation reading. SetDoubleMySql converts the typed text before it
                    ' is stored.
                    classMySQL.ExecutarParametros("UPDATE `" & classPrincipal.strBD_Medicao & "`.`medidor` SET `situacao` = ?, `ultima_leitura_kwh` = ? WHERE `id` = ?", med.Item2, classPrincipal.SetDoubleMySql(med.Item3), med.Item1)
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.medidor", med.Item1, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
                    ' Item4 is -1 for the removed meter and 1 for the installed one, so
                    ' SalvarRelMedidores gets one call with each value.
                    SalvarRelMedidores(protocolo, sub_protocolo, med.Item1, uc, consumidor, med.Item4, rsMedidor.Fields("descricao_tipo_fase").Value & "", rsMedidor.Fields("descricao_tipo_medidor").Value & "", txtCodigoComercial.Text, txtDescrCodComercial.Text, txtTI.Text, dtpConclusao.Value)
                Next
            End If
            ' A service line change runs independently of the meter swap, and either, both or
            ' neither may apply.
            If chkRetiradaRamal.Checked Then
                ' O ramal substituído fica desativado ('D') na data da conclusão
                Dim ramal_retirado As Long = classPrincipal.GetValorCampoTabela("id_ramal", "uc", "`id` = " & uc, 0, True, "")
                ' The UC is pointed at the typed service line code, which btConcluir_Click has
                ' checked is not blank.
                classMySQL.ExecutarParametros("UPDATE `uc` SET `id_ramal` = ? WHERE `id` = ?", txtCodigoRamal.Text, uc)
                ' When the user typed the code the UC already had, the line is not deactivated and
                ' no audit rows are written.
                If ramal_retirado <> Val(txtCodigoRamal.Text) Then
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.ramal", ramal_retirado, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
                    classMySQL.ExecutarParametros("UPDATE `" & classPrincipal.strBD_Medicao & "`.`ramal` SET `situacao` = 'D', `data_desativacao` = ? WHERE `id` = ?", strData, ramal_retirado)
                    classPrincipal.SalvarAuditoria("`" & classPrincipal.strBD_Medicao & "`.ramal", ramal_retirado, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
                End If
            End If
        End If

        ' The form closes after every write, whether the order was approved or rejected.
        Me.Close()
    End Sub

    Private Sub frmOrdemServicoConclusao_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Efetuar carga de tabelas estáticas
        classPrincipal.CarregaTabelaComboBox(cmbDisjuntor, "disjuntor", "id", "descricao", "`ativo` = 1", "descricao", "ASC", classPrincipal.strBD_Medicao, False)
        ' Only active measurement-pattern types are listed, read from the metering database.
        classPrincipal.CarregaTabelaComboBox(cmbTipoPadraoMedicao, "tipo_padrao_medicao", "id", "descricao", "`ativo` = 1", "descricao", "ASC", classPrincipal.strBD_Medicao, False)
        ' Passing Nothing as the database loads the voltage list without a database name, and with
        ' no ativo filter.
        classPrincipal.CarregaTabelaComboBox(cmbTensaoUC, "tensao", "id", "tensao", "", "tensao", "ASC", Nothing, False)

        ' Combos are filled first, then the order identified by protocolo and sub_protocolo is
        ' loaded.
        LocalizarOS(protocolo, sub_protocolo)

        ' The conclusion date starts at the value BuscaUltimaDesalocacaoOS returns for this order.
        dtpConclusao.Value = modPrincipal.BuscaUltimaDesalocacaoOS(protocolo, CStr(sub_protocolo))

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click

        Call Me.Close()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order, and each later one runs only while liberadoConcluir is still
    ''' True. The user sees only the first failing message, and ConcluirOs runs only if every check
    ''' passes.
    ''' </summary>
    Private Sub btConcluir_Click(sender As Object, e As EventArgs) Handles btConcluir.Click

        Dim intResposta As DialogResult
        Dim liberadoConcluir As Boolean
        Dim medidor_atual As Long
        Dim medidor_validador As String

        ' Answering No leaves the form open with nothing validated or saved.
        intResposta = MessageBox.Show("Tem certeza que deseja concluir esta Ordem de Serviço com a data de " & dtpConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), "Confirmação de Importação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If intResposta = DialogResult.No Then

            Exit Sub

        End If

        ' Each check below may set this to False, and later checks test it first so that only one
        ' message is shown.
        liberadoConcluir = True

        ' IdNumerico throws on a blank or non-integer txtCodigoVar, before any check message
        ' appears. A UC with no meter yields 0.
        medidor_atual = classPrincipal.GetValorCampoTabela("id_medidor", "uc", "`id` = " & IdNumerico(txtCodigoVar.Text), 0, True, "")
        medidor_validador = ""

        'Verificando a correspondência entre o padrão de ligação do medidor com a quantidade de fases da unidade consumidora
        If ValidaFasesLigacao(txtDescricao_Tipo_Fase.Text, IIf(chkFaseA.Checked, "A", "") & IIf(chkFaseB.Checked, "B", "") & IIf(chkFaseC.Checked, "C", "")) Then
            ' ValidaFasesLigacao returning True is treated as a mismatch between the meter's phase
            ' type and phases A, B and C; N is not passed to it. The default button is No, so
            ' pressing Enter blocks the conclusion.
            liberadoConcluir = MsgBox("As fases de ligação estão incompatíveis com o tipo de medidor!" & Chr(13) & Chr(10) & "Tem certeza que deseja concluir mesmo assim?", vbYesNo + vbDefaultButton2, classPrincipal.strTituloMensagem) = vbYes
        End If

        If chkTrocaMedidor.Checked And liberadoConcluir Then
            ' A blank code or "0" both count as no meter chosen.
            If txtCodigoMedidor.Text.Trim = "" Or txtCodigoMedidor.Text.Trim = "0" Then
                MsgBox("Por favor, selecione o medidor instalado!", vbExclamation, classPrincipal.strTituloMensagem)
                txtCodigoMedidor.Select()
                liberadoConcluir = False
            ElseIf txtCodigoMedidor.Text = medidor_atual Then
                MsgBox("O medidor informado é o mesmo medidor já instalado nesta unidade consumidora!" & Chr(13) & Chr(10) & "Você precisa informar outro medidor ou desmarcar a opção medidor trocado!", vbExclamation, classPrincipal.strTituloMensagem)
                txtCodigoMedidor.Select()
                liberadoConcluir = False
            Else
                ' Searches for any other consumer unit already holding this meter. A non-blank zlc
                ' means the meter is taken.
                medidor_validador = classPrincipal.GetValorCampoTabela("zlc", "uc", "`id` <> " + IdNumerico(txtCodigoVar.Text) + " AND `id_medidor` = " & IdNumerico(txtCodigoMedidor.Text), "", True, "")
                If medidor_validador.Trim <> "" Then
                    ' The UC's zlc is shown in 3.2.6 groups, e.g. "12345678901" becomes
                    ' "123.45.678901". The value needs at least 11 characters for the three
                    ' Substring calls.
                    MsgBox("O medidor informado pertecente a unidade consumidora " & medidor_validador.Substring(0, 3) & "." & medidor_validador.Substring(3, 2) & "." & medidor_validador.Substring(5, 6) & "!" & Chr(13) & Chr(10) & "Informe outro medidor!", vbExclamation, classPrincipal.strTituloMensagem)
                    liberadoConcluir = False
                ElseIf txtMedidorLeitura.Text = "" Then
                    MsgBox("Por favor, informe a leitura do medidor!", vbExclamation, classPrincipal.strTituloMensagem)
                    txtMedidorLeitura.Select()
                    liberadoConcluir = False
                ElseIf txtUltimaLeitura.Text = "" Then
                    MsgBox("Por favor, informe a leitura do medidor retirado!", vbExclamation, classPrincipal.strTituloMensagem)
                    txtUltimaLeitura.Select()
                    liberadoConcluir = False
                End If
            End If
        End If

        ' The service line code is required only when chkRetiradaRamal is checked.
        If chkRetiradaRamal.Checked And liberadoConcluir Then
            ' Only empty text is refused, so a typed "0" passes this check.
            If txtCodigoRamal.Text = "" Then
                MsgBox("Por favor, informe o ramal instalado!", vbExclamation, classPrincipal.strTituloMensagem)
                txtCodigoRamal.Select()
                liberadoConcluir = False
            End If
        End If

        ' Phase is checked before voltage, and the list is opened so the user can pick at once.
        If cmbFaseUC.Text = "" And liberadoConcluir Then
            ' Phase is checked before voltage, and only the first missing one is reported.
            MsgBox("Por favor, selecione a fase da unidade consumidora!", vbExclamation, classPrincipal.strTituloMensagem)
            cmbFaseUC.Select()
            cmbFaseUC.DroppedDown = True
            liberadoConcluir = False
        ElseIf cmbTensaoUC.Text = "" And liberadoConcluir Then
            MsgBox("Por favor, selecione a tensão da unidade consumidora!", vbExclamation, classPrincipal.strTituloMensagem)
            cmbTensaoUC.Select()
            cmbTensaoUC.DroppedDown = True
            liberadoConcluir = False
        End If

        If liberadoConcluir Then
            ' This button always concludes with approval; rejection goes through btReprovar_Click.
            Call ConcluirOs(True, "")
        End If

    End Sub

    ''' <summary>
    ''' Parses to Long with invariant culture and prints it back, so only an integer reaches the SQL
    ''' text, e.g. " 0042 " gives "42". Empty, non-numeric or out-of-range text throws instead of
    ''' returning.
    ''' </summary>
    Private Function IdNumerico(valor As String) As String
        Return Long.Parse(valor.Trim(), System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture).ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Sub btReprovar_Click(sender As Object, e As EventArgs) Handles btReprovar.Click

        Dim motivo As String

        motivo = ""

        ' Defaults to No. A blank reply, including Cancel on the InputBox, does not close the
        ' order.
        If MsgBox("Deseja concluir com Reprovação?", vbYesNo + vbQuestion + vbDefaultButton2) = vbYes Then
            ' InputBox returns an empty string when cancelled, which the blank check below then
            ' refuses.
            motivo = InputBox("Por favor, digite o motivo da reprovação:", "Motivo da Reprovação")
            If motivo.Trim = "" Then
                MsgBox("O motivo da reprovação não pode ficar em branco!", vbExclamation, classPrincipal.strTituloMensagem)
            Else
                ' The reason is passed as typed, without trimming.
                Call ConcluirOs(False, motivo)
            End If
        End If

    End Sub

#Region "Medidor"
    ''' <summary>
    ''' Mostra o medidor pIdMedidor (o novo medidor, na troca); a pesquisa de medidores o devolve
    ''' por este nome.
    ''' </summary>
    Public Sub LocalizarMedidor(ByVal pIdMedidor As Long)
        ' The meter is looked up by id alone, without checking its situation or whether another UC
        ' holds it; btConcluir_Click does that check.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `numero`, `descricao_fabricante`, `modelo`, `numero_digitos`, `descricao_tipo_medidor`, `descricao_tensao`, `descricao_corrente`, `const_kwh`, `ultima_leitura_kwh` " &
                                                                  "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` = ?", pIdMedidor)

        ' Clearing first means a failed lookup leaves every meter field blank, including
        ' txtNrPatrimonial, which this method never fills.
        btLimparMedidor_Click(Nothing, Nothing)
        If rs.EOF Then
            MsgBox("O medidor '" & pIdMedidor & "' não foi localizado!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        Else
            txtCodigoMedidor.Text = pIdMedidor
            txtNrMedidor.Text = rs.Fields("numero").Value.ToString
            txtMarca.Text = rs.Fields("descricao_fabricante").Value.ToString
            txtModelo.Text = rs.Fields("modelo").Value.ToString
            txtNrDigitos.Text = rs.Fields("numero_digitos").Value.ToString
            txtTipoMedidor.Text = rs.Fields("descricao_tipo_medidor").Value.ToString
            txtTensao.Text = rs.Fields("descricao_tensao").Value.ToString
            txtCorrente.Text = rs.Fields("descricao_corrente").Value.ToString
            txtConstante.Text = rs.Fields("const_kwh").Value.ToString
            ' The installation reading starts as the meter's stored last reading, and the user may
            ' overwrite it before concluding.
            txtMedidorLeitura.Text = rs.Fields("ultima_leitura_kwh").Value.ToString
        End If
    End Sub

    Private Sub btPesqMedidor_Click(sender As Object, e As EventArgs) Handles btPesqMedidor.Click
        ' The search is given the method name as a string, so renaming LocalizarMedidor would
        ' break the callback.
        Medicao.UI.modPesquisa.PesquisarMedidor(Me, "LocalizarMedidor", classPrincipal.strBD_Medicao)
    End Sub

    Private Sub btLimparMedidor_Click(sender As Object, e As EventArgs) Handles btLimparMedidor.Click
        ' txtUltimaLeitura is not in this list, so the removed meter's reading survives a clear or
        ' a new lookup.
        For Each txt As TextBox In {txtCodigoMedidor, txtNrMedidor, txtMarca, txtModelo, txtNrDigitos, txtTipoMedidor, txtTensao, txtCorrente, txtConstante, txtNrPatrimonial, txtMedidorLeitura}
            txt.Clear()
        Next
    End Sub

    Private Sub txtCodigoMedidor_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoMedidor.KeyDown
        ' Enter looks up the typed code only when Val gives a positive number; otherwise nothing
        ' happens.
        If e.KeyCode = Keys.Enter And Val(txtCodigoMedidor.Text) > 0 Then LocalizarMedidor(Val(txtCodigoMedidor.Text))
    End Sub

    Private Sub txtCodigoMedidor_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoMedidor.KeyPress
        classPrincipal.SomenteInteger(e.KeyChar)
    End Sub

    Private Sub txtMedidorLeitura_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMedidorLeitura.KeyPress, txtUltimaLeitura.KeyPress
        ' One handler serves both reading boxes and passes the sender along with the key.
        classPrincipal.SomenteDouble(e.KeyChar, sender)
    End Sub

    Private Sub txtCodigoMedidor_GotFocus(sender As Object, e As EventArgs) Handles txtCodigoMedidor.GotFocus, txtMedidorLeitura.GotFocus
        ' Selecting all on focus lets a new value replace the prefilled code or reading in one go.
        CType(sender, TextBox).SelectAll()
    End Sub
#End Region

    Private Sub btPesqRamal_Click(sender As Object, e As EventArgs) Handles btPesqRamal.Click
        ' The search lists only active service lines and calls back LocalizarRamal by name.
        modPesquisa.PesquisarRamal(Me, "LocalizarRamal", classPrincipal.strBD_Medicao, "`ativo` = 1")
    End Sub

End Class
