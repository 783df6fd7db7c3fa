' Writes the complaint shown on this form into the `ouvidoria` table, together with its linked
' `ouvidoria_os` and `ouvidoria_controle` rows, and wires the radio buttons, toolbar and OS lookup
' that feed that save. The save path is tsbSalvar_Click, which checks the consumer and
' classification fields and the deadline, then Salvar. Salvar finds any existing row by the
' protocol text, picks UPDATE or INSERT for each table and runs every write inside one MySQL
' transaction on dbConnection. The CheckedChanged handlers decide which panels and lookup buttons
' are usable, and the chosen radio button also sets `protocolo_nivel_um` and whether the OS row is
' written. btnLocalizaProtocoloOs_Click builds a separate search window at runtime by filling
' shared arrays and fields before showing it.
Imports ADODB
Imports System.Windows.Forms
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Collections.Generic

Partial Public Class frmReclamacaoOuvidoria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects validation to have been done by tsbSalvar_Click. adteInclusao becomes both
    ''' `data_inclusao` and the start movement's `data_movimento`. The protocol text is the only key
    ''' used to tell a new complaint from an edit, so two saves with the same protocol write to the
    ''' same row.
    ''' </summary>
    Private Sub Salvar(adteInclusao As Date)
        ' Both lookups run before START TRANSACTION and outside the Try, so a failure here reaches
        ' tsbSalvar_Click's Catch instead of the ROLLBACK below. Backslashes are doubled before
        ' quotes are escaped, so the backslash added for a quote is not doubled in turn: O'Brien\
        ' becomes O\'Brien\\. An id of 0 is treated as "no row yet" throughout.
        Dim llOuvidoria As Long = GetValorCampoTabela("`id`", "`ouvidoria`", "`protocolo` = '" & Me.txtProtocolo.Text.Replace("\", "\\").Replace("'", "\'") & "'", 0, True, "")
        Dim llSubProtocolo As Long = GetValorCampoTabela("`protocolo_sub`", "`ouvidoria`", "`protocolo` = '" & Me.txtProtocolo.Text.Replace("\", "\\").Replace("'", "\'") & "'", 0, True, "")
        Dim llOuvidoriaOS As Long = 0
        Dim llOuvidoriaControle As Long = 0
        ' Formatting to text with seconds and converting back drops sub-second precision, so every
        ' `data_hora_usuario` written below carries the same whole-second server time.
        Dim ldtAlteracao As Date = Format(GetDataHoraMySQL(), "dd/MM/yyyy HH:mm:ss")
        Dim lsSqlCmd As String = ""

        Try

            ' Everything from here to COMMIT is one unit, and the Catch sends ROLLBACK. A failure
            ' in a later statement therefore also undoes the `ouvidoria` row written first.
            dbConnection.Execute("START TRANSACTION")

            ' MySQL accepts the same `SET col = value` list after both UPDATE and INSERT INTO, so
            ' one column list serves both cases. Only the WHERE clause appended at the end
            ' differs.
            If llOuvidoria > 0 Then
                lsSqlCmd = "UPDATE `ouvidoria` SET " & vbNewLine
            Else
                lsSqlCmd = "INSERT INTO `ouvidoria` SET " & vbNewLine
            End If
            lsSqlCmd = lsSqlCmd & " `protocolo` = '" & Me.txtProtocolo.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ' A new complaint gets 1 and an existing one keeps its stored value. For example, a
            ' stored 0 gives 0 + 1 = 1, and a stored 3 gives 3 + 0 = 3.
            lsSqlCmd = lsSqlCmd & " `protocolo_sub` = " & (llSubProtocolo + IIf(llSubProtocolo = 0, 1, 0)) & ", " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `id_ouvidoria_origem` = " & GetValorComboBoxDDS(Me.cmbOrigem, 0) & ", " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_origem` = '" & GetValorComboBoxDDS(Me.cmbOrigem, 1).ToString.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `id_classificacao_comercial` = '" & Me.txtOSIdClassComercial.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `descricao_classificacao_comercial` = '" & Me.txtOSDescricaoClassComercial.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `id_consumidor` = '" & Me.txtIdConsumidor.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `nome_consumidor` = '" & Me.txtNomeConsumidor.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ' The deadline already carries the current server time that tsbSalvar_Click put into
            ' the picker.
            lsSqlCmd = lsSqlCmd & " `data_prazo` = '" & Format(Me.dtpPrazo.Value, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `data_inclusao` = '" & Format(adteInclusao, "yyyy-MM-dd HH:mm:ss") & "', " & vbNewLine
            ' On an UPDATE these assignments reopen the record. The conclusion, cancellation and
            ' outcome columns go back to null and the three status columns go back to their
            ' initial values, whatever they held before.
            lsSqlCmd = lsSqlCmd & " `data_conclusao` = null, " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `data_cancelamento` = null, " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `relato` = '" & Me.txtReclamacao.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `mediacao` = '" & Me.txtMediacao.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `acao` = '" & Me.txtComunicacaoAcao.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `procedente` = null, " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `conclusao` = null, " & vbNewLine
            ' The value is 1 for rbtComProtocolo and 2 for rbtSemProtocoloComTratativa. Any other
            ' choice, including rbtSemProtocoloNivelUm, gives 0.
            lsSqlCmd = lsSqlCmd & " `protocolo_nivel_um` = " & IIf(rbtComProtocolo.Checked, 1, IIf(rbtSemProtocoloComTratativa.Checked, 2, 0)) & ", " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `status` = 'Incluído', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `status_sub` = 'PE', " & vbNewLine
            lsSqlCmd = lsSqlCmd & " `status_enc` = 'ND', " & vbNewLine
            ' Only the first checked option adds its columns, and if none is checked no form
            ' columns are written. On an UPDATE, the `forma_*` columns of options that were not
            ' chosen keep whatever they held before.
            If rbtFeitoPorOutros.Checked Then
                lsSqlCmd = lsSqlCmd & " `id_ouvidora_forma` = 1, " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_forma` = 'Outros', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_outros` = '" & Me.txtFeitoPorOutros.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ElseIf rbtFeitoPorPresencial.Checked Then
                lsSqlCmd = lsSqlCmd & " `id_ouvidora_forma` = 2, " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_forma` = 'Presencial', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_nome` = '" & Me.txtFeitoPorNome.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ElseIf rbtFeitoPorTelefone.Checked Then
                lsSqlCmd = lsSqlCmd & " `id_ouvidora_forma` = 3, " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_forma` = 'Telefone', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_telefone` = '" & Me.txtFeitoPorTelefone.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ElseIf rbtFeitoPorEmail.Checked Then
                lsSqlCmd = lsSqlCmd & " `id_ouvidora_forma` = 4, " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_forma` = 'Email', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_email` = '" & Me.txtFeitoPorEmail.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_email_data` = '" & Format(Me.dtpFeitoPorEmail.Value.Date, "yyyy-MM-dd") & "', " & vbNewLine
                lsSqlCmd = lsSqlCmd & " `forma_email_assunto` = '" & Me.txtFeitoPorEmailAssunto.Text.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            End If
            lsSqlCmd = lsSqlCmd & " `id_usuario` = " & usuario.id & ", "
            lsSqlCmd = lsSqlCmd & " `nome_usuario` = '" & usuario.nome.Replace("\", "\\").Replace("'", "\'") & "', " & vbNewLine
            ' The last column has no trailing comma, so the optional WHERE can follow it directly.
            lsSqlCmd = lsSqlCmd & " `data_hora_usuario` = '" & Format(ldtAlteracao, "yyyy-MM-dd HH:mm:ss") & "' "
            If llOuvidoria > 0 Then
                lsSqlCmd = lsSqlCmd & vbNewLine & " WHERE `id` = " & llOuvidoria & " "
            End If
            dbConnection.Execute(lsSqlCmd)
            ' GetLastInsertID is called only on the insert path, right after the INSERT and inside
            ' the same transaction. If it yields 0, none of the child rows below are written.
            If llOuvidoria = 0 Then
                llOuvidoria = GetLastInsertID("`ouvidoria`")
            End If
            '
            ' Grava o registro de OS 
            '
            If (llOuvidoria > 0) Then
                ' The OS row is written only when rbtComProtocolo is checked and an OS sequence
                ' has been filled in. Otherwise any existing `ouvidoria_os` row for this complaint
                ' is left as it is.
                If rbtComProtocolo.Checked Then
                    If Me.txtOSSequencia.Text <> "" Then
                        ' The lookup uses the complaint id alone, so at most one OS row per
                        ' complaint is rewritten: the one this lookup returns.
                        llOuvidoriaOS = GetValorCampoTabela("`id`", "`ouvidoria_os`", "`id_ouvidoria` = " & llOuvidoria, 0, True, "")
                        If llOuvidoriaOS > 0 Then
                            lsSqlCmd = "UPDATE `ouvidoria_os` SET "
                        Else
                            lsSqlCmd = "INSERT INTO `ouvidoria_os` SET "
                        End If
                        lsSqlCmd = lsSqlCmd & " `id_ouvidoria` = " & llOuvidoria & ", "
                        lsSqlCmd = lsSqlCmd & " `os_sequencia` = '" & Me.txtOSSequencia.Text.Replace("\", "\\").Replace("'", "\'") & "', "
                        lsSqlCmd = lsSqlCmd & " `os_protocolo` = '" & Me.txtOSProtocolo.Text.Replace("\", "\\").Replace("'", "\'") & "', "
                        lsSqlCmd = lsSqlCmd & " `os_protocolo_sub` = '" & Me.txtOSProtocoloSub.Text.Replace("\", "\\").Replace("'", "\'") & "', "
                        lsSqlCmd = lsSqlCmd & " `id_usuario` = " & usuario.id & ", "
                        lsSqlCmd = lsSqlCmd & " `nome_usuario` = '" & usuario.nome.Replace("\", "\\").Replace("'", "\'") & "', "
                        lsSqlCmd = lsSqlCmd & " `data_hora_usuario` = '" & Format(ldtAlteracao, "yyyy-MM-dd HH:mm:ss") & "' "
                        If llOuvidoriaOS > 0 Then
                            ' Matching on both id and id_ouvidoria ties the update to this
                            ' complaint's row.
                            lsSqlCmd = lsSqlCmd & vbNewLine & " WHERE `id` = " & llOuvidoriaOS & " "
                            lsSqlCmd = lsSqlCmd & vbNewLine & "   AND `id_ouvidoria` = " & llOuvidoria & " "
                        End If
                        dbConnection.Execute(lsSqlCmd)
                    End If
                End If
                '
                ' TIPO INICIO
                '
                llOuvidoriaControle = GetValorCampoTabela("`id`", "`ouvidoria_controle`", "`id_ouvidoria_controle_tipos` = 1 AND `id_ouvidoria` = " & llOuvidoria, 0, True, "")
                ' The type-1 control row marks the start of the process. It is found by type and
                ' complaint, so saving again rewrites that same row instead of adding a second
                ' start movement.
                If llOuvidoriaControle > 0 Then
                    lsSqlCmd = "UPDATE `ouvidoria_controle` SET "
                Else
                    lsSqlCmd = "INSERT INTO `ouvidoria_controle` SET "
                End If
                lsSqlCmd = lsSqlCmd & " `id_ouvidoria` = " & llOuvidoria & ", "
                lsSqlCmd = lsSqlCmd & " `id_ouvidoria_controle_tipos` = 1, "
                ' The type description is copied from `ouvidoria_controle_tipos` id 1 at save
                ' time, so the row keeps the text that was current at that moment.
                lsSqlCmd = lsSqlCmd & " `descricao_ouvidoria_controle_tipos` = '" & GetValorCampoTabela("`descricao`", "`ouvidoria_controle_tipos`", "`id` = 1", "", True, "").ToString.Replace("\", "\\").Replace("'", "\'") & "', "
                ' This uses the inclusion time from tsbSalvar_Click, not ldtAlteracao. The two
                ' come from separate server reads and can differ.
                lsSqlCmd = lsSqlCmd & " `data_movimento` = '" & Format(adteInclusao, "yyyy-MM-dd HH:mm:ss") & "', "
                lsSqlCmd = lsSqlCmd & " `motivo` = 'INICIO DO PROCESSO DE OUVIDORIA', "
                lsSqlCmd = lsSqlCmd & " `id_usuario` = " & usuario.id & ", "
                lsSqlCmd = lsSqlCmd & " `nome_usuario` = '" & usuario.nome.Replace("\", "\\").Replace("'", "\'") & "', "
                lsSqlCmd = lsSqlCmd & " `data_hora_usuario` = '" & Format(ldtAlteracao, "yyyy-MM-dd HH:mm:ss") & "' "
                If llOuvidoriaControle > 0 Then
                    lsSqlCmd = lsSqlCmd & vbNewLine & " WHERE `id` = " & llOuvidoriaControle & " "
                    lsSqlCmd = lsSqlCmd & vbNewLine & "   AND `id_ouvidoria` = " & llOuvidoria & " "
                Else
                End If
                dbConnection.Execute(lsSqlCmd)
                llOuvidoriaControle = GetValorCampoTabela("`id`", "`ouvidoria_controle`", "`id_ouvidoria_controle_tipos` = 1 AND `id_ouvidoria` = " & llOuvidoria, 0, True, "")
            End If
            ' COMMIT comes before the success message and the follow-up windows, so the data stays
            ' stored even if something after this line throws. In that case the Catch still shows
            ' the error and sends ROLLBACK with no writes left to undo, and the form stays open.
            dbConnection.Execute("COMMIT")
            MsgBox("O registro da Ouvidoria foi gravado com sucesso!", MsgBoxStyle.Information)
            If rbtSemProtocoloNivelUm.Checked Then
                ' "PE" and "ND" match the status_sub and status_enc just written for the
                ' complaint. It opens under this form's owner, since this form closes right after.
                Dim freclamacaoouvidroencaminhamento As New MelreLia.frmReclamacaoOuvidoriaEncaminhamento(llOuvidoria, "PE", "ND", 1, "ABRIR RECLAMAÇÃO NÍVEL UM.")
                freclamacaoouvidroencaminhamento.Show(Me.Owner)
            End If
            ' This line is reached only after a successful commit. It closes the form through
            ' tsbFechar_Click.
            tsbFechar.PerformClick()
        Catch ex As Exception
            MsgBox("Erro " & ex.Message.ToString, MsgBoxStyle.Critical, strTituloMensagem)
            ' ROLLBACK runs only after the user dismisses the error box, because MsgBox is modal.
            dbConnection.Execute("ROLLBACK")
        End Try
    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the button gains its check and when it loses it, so assigning
    ''' Checked directly keeps the controls in step either way. pnlEleboracao is also set by
    ''' rbtSemProtocoloComTratativa's handler, so its final state depends on which handler runs
    ''' last.
    ''' </summary>
    Private Sub rbtComProtocolo_CheckedChanged(sender As Object, e As EventArgs) Handles rbtComProtocolo.CheckedChanged
        With Me
            .pnlEleboracao.Enabled = .rbtComProtocolo.Checked
            .btnLocalizaProtocoloOs.Enabled = .rbtComProtocolo.Checked
        End With
    End Sub

    ''' <summary>
    ''' Besides toggling the consumer and classification controls, this passes tclOSTextos to
    ''' LimparForm on every change, whether the option is being chosen or left.
    ''' </summary>
    Private Sub rbtSemProtocoloNivelUm_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSemProtocoloNivelUm.CheckedChanged
        With Me
            .cmbClassificacaoComercial.Enabled = .rbtSemProtocoloNivelUm.Checked
            .btnLocalizaConsumidor.Enabled = .rbtSemProtocoloNivelUm.Checked
        End With
        LimparForm(Me.tclOSTextos)
    End Sub

    ''' <summary>
    ''' Enables the same controls as the rbtSemProtocoloNivelUm handler plus pnlEleboracao, but does
    ''' not call LimparForm.
    ''' </summary>
    Private Sub rbtSemProtocoloComTratativa_CheckedChanged(sender As Object, e As EventArgs) Handles rbtSemProtocoloComTratativa.CheckedChanged
        With Me
            .pnlEleboracao.Enabled = .rbtSemProtocoloComTratativa.Checked
            .cmbClassificacaoComercial.Enabled = .rbtSemProtocoloComTratativa.Checked
            .btnLocalizaConsumidor.Enabled = .rbtSemProtocoloComTratativa.Checked
        End With
    End Sub

    Private Sub tsbFechar_Click(sender As Object, e As EventArgs) Handles tsbFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the required fields first, then the deadline. Only when both pass is Salvar called,
    ''' with the server time as the inclusion date. Exceptions from Salvar's lookups made before its
    ''' own Try end up in this Catch.
    ''' </summary>
    Private Sub tsbSalvar_Click(sender As Object, e As EventArgs) Handles tsbSalvar.Click
        Dim ldtAtual As Date = Format(GetDataHoraMySQL(), "dd/MM/yyyy HH:mm:ss")
        Dim ldtDataMaxima As Date = ldtAtual
        ' TestarCampos returns an empty string when both fields pass. Any other text is shown to
        ' the user and stops the save.
        Dim lsMensagem As String = TestarCampos({Me.txtIdConsumidor, Me.txtOSIdClassComercial})
        Try
            If lsMensagem.Length > 0 Then
                MsgBox(lsMensagem, MsgBoxStyle.Critical, "Erro ao salvar")
            Else

                ' Keeps the day chosen in dtpPrazo but replaces its time with the current server
                ' time, so the check below in effect compares whole days. Example: if it is now
                ' 14:30:12 and the picker shows some day at 08:00, the deadline becomes that day
                ' at 14:30:12. The picker keeps this new time even when the check rejects it.
                Me.dtpPrazo.Value = CDate(DateSerial(Me.dtpPrazo.Value.Year, Me.dtpPrazo.Value.Month, Me.dtpPrazo.Value.Day) & " " &
                                    TimeSerial(ldtAtual.Hour, ldtAtual.Minute, ldtAtual.Second))
                ' The limit is exactly 15 days after now. Because the times were aligned above, a
                ' deadline 15 days ahead equals the limit and passes, while one 16 days ahead is
                ' greater and is refused.
                ldtDataMaxima = DateAdd(DateInterval.Day, 15, ldtAtual)
                If Me.dtpPrazo.Value > ldtDataMaxima Then
                    MsgBox("A data do prazo de " & Format(Me.dtpPrazo.Value, "dd/MM/yyyy HH:mm:ss") & " não pode ser superior a 15 dias!", MsgBoxStyle.Information, strTituloMensagem)
                    Exit Sub
                End If
                Call Salvar(ldtAtual)
            End If
        Catch ex As Exception
            MsgBox("Erro " & ex.Message.ToString, MsgBoxStyle.Critical, strTituloMensagem)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a search window in code rather than from a designer form. Its controls are held in
    ''' shared arrays and fields, so each click replaces the objects left there by the previous
    ''' window.
    ''' </summary>
    Private Sub btnLocalizaProtocoloOs_Click(sender As Object, e As EventArgs) Handles btnLocalizaProtocoloOs.Click
        ' Sizes the arrays to what is created below: one button, two group boxes, one text box and
        ' two status labels. Every element is given a new object further down, so the contents
        ' kept by Preserve are overwritten.
        ReDim Preserve iBotao(0)
        ReDim Preserve iCaixaGrupo(1)
        ReDim Preserve iCaixaTexto(0)
        ReDim iBarraEstado_Rotulo(1)

        ' The search targets the `os` table, with no extra criterion, grouping or ordering set
        ' here. The three arrays below are parallel, with 13 entries each. The label and code in
        ' i6Colunas, the listed column in i7ColunasLista and the filter column in i8ColunasFiltro
        ' at the same position describe one grid column, so an entry must be added to all three at
        ' the same position.
        i3Tabela = "os"
        i4CriterioOpcional = ""

        ' {Rótulo, Nome coluna na grade(D=Data, N=Número, C=Centro, E=Esquerda, O=Ocultar)}
        i6Colunas = {{"Sequência OS", "D"}, {"Protocolo", "D"}, {"S", "C"},
                     {"Cláss.Com.", "E"}, {"Descr. Cláss. Comercial", "E"}, {"Situação", "C"}, {"Evento", "C"},
                     {"Solicitação", "C"}, {"Conclusão", "C"}, {"Cancelado", "C"}, {"Reprovado", "C"},
                     {"Nome", "E"}, {"Solicitante", "E"}}
        ' Coloque o nome das tabelas de relacionamento se diferente da TABELA principal
        i7ColunasLista = {"`sequencia_os` AS `sequencia_os`", "`id`", "`id_sub`",
                          "`id_class_comercial`", "`descr_class_comercial`",
                          "`status`", "`status_sub`", "`data`", "`data_conclusao`", "`data_cancelamento`", "`data_reprovacao`",
                          "`nome`", "`solicitante`"}

        ' Para nomes de colunas com $ será usando o critério ESPECIFICO
        ' Coloque o nome das tabelas de relacionamento se diferente da TABELA principal
        i8ColunasFiltro = {"`sequencia_os`", "`id`", "`id_sub`",
                           "`id_class_comercial`", "`descr_class_comercial`",
                           "`status`", "`status_sub`", "`data`", "`data_conclusao`", "`data_cancelamento`", "`data_reprovacao`",
                           "`nome`", "`solicitante`"}

        i10GroupBy = ""
        i5OrdemListagem = ""

        ' These are fresh instances on every click, and the handlers attached below belong to
        ' these new objects.
        iFormulario = New Form
        iBarraEstado = New StatusStrip
        iGradeDados = New DataGridView
        iGradeDados_EstiloCelulas = New DataGridViewCellStyle

        iBotao(0) = New Button
        iCaixaTexto(0) = New TextBox
        ' The bounds come from the ReDim above, so these loops create exactly two labels and two
        ' group boxes.
        For i = LBound(iBarraEstado_Rotulo) To UBound(iBarraEstado_Rotulo)
            iBarraEstado_Rotulo(i) = New ToolStripStatusLabel
        Next
        For i = LBound(iCaixaGrupo) To UBound(iCaixaGrupo)
            iCaixaGrupo(i) = New GroupBox
        Next
        ' CaixaTexto    : txtCriterios
        With iCaixaTexto(0)
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(1, 22)
            .Name = "txtCriterios"
            .Size = New Size(115, 23)
            .TabIndex = 0
            .Text = ""
        End With
        ' Botao         : btnPesquisar
        With iBotao(0)
            .Anchor = AnchorStyles.Right
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(125, 44)
            .Name = "btnPesquisar"
            .Size = New Size(75, 25)
            .TabIndex = 1
            .Text = "Pesquisar"
            .UseVisualStyleBackColor = True
        End With
        ' CaixaGrupo    : gbxCriterioPesquisa
        With iCaixaGrupo(0)
            .Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)
            ' The button and text box become children of the criteria group, so their Location
            ' values are relative to that group box.
            .Controls.Add(iBotao(0))
            .Controls.Add(iCaixaTexto(0))
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(12, 12)
            .Name = "gbxCriterioPesquisa"
            .Padding = New Padding(15, 3, 15, 7)
            .Size = New Size(760, 55)
            .TabIndex = 0
            .TabStop = False
            .Text = "Critérios de Pesquisa"
        End With
        ' GradeDados_EstiloCelulas
        With iGradeDados_EstiloCelulas
            .BackColor = SystemColors.Control
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .ForeColor = SystemColors.WindowText
            .SelectionBackColor = SystemColors.Highlight
            .SelectionForeColor = SystemColors.HighlightText
        End With
        ' GradeDados    : dgvResultadoPesquisa
        With iGradeDados
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToResizeRows = False
            .Anchor = CType((AnchorStyles.Top Or AnchorStyles.Left), AnchorStyles)
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.DisplayedCells
            .BackgroundColor = SystemColors.Window
            .CellBorderStyle = DataGridViewCellBorderStyle.None
            .ColumnHeadersBorderStyle = DataGridViewHeaderBorderStyle.None
            ' This shared style is applied only to the column headers. Row cells get their font
            ' from RowTemplate.
            .ColumnHeadersDefaultCellStyle = iGradeDados_EstiloCelulas
            .GridColor = SystemColors.Window
            .Location = New Point(5, 19)
            .Margin = New Padding(0)
            .MultiSelect = False
            .Name = "dgvResultadoPesquisa"
            .ReadOnly = True
            .RowHeadersVisible = False
            .RowTemplate.DefaultCellStyle.Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            .RowTemplate.Height = 18
            .RowTemplate.Resizable = DataGridViewTriState.[False]
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .Size = New Size(300, 300)
            .TabIndex = 0
        End With
        ' CaixaGrupo    : gbxResultadoPesquisa
        With iCaixaGrupo(1)
            .Anchor = CType((AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right), AnchorStyles)
            .Controls.Add(iGradeDados)
            ' Dock Fill makes the grid take the group box's area inside its padding, overriding
            ' the Location and Size set earlier.
            iGradeDados.Dock = DockStyle.Fill
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
            .Location = New Point(12, 73)
            .Name = "gbxResultadoPesquisa"
            .Padding = New Padding(15, 3, 15, 7)
            .Size = New Size(760, 457)
            .TabIndex = 1
            .TabStop = False
            .Text = "Resultado da Pesquisa"
        End With
        ' BarraEstado_Rotulo: ssplblQtdeRegistros
        With iBarraEstado_Rotulo(0)
            .Name = "ssplblQtdeRegistros"
            .Size = New Size(384, 17)
            ' With Spring set on both labels, they split the status strip's free width between
            ' them.
            .Spring = True
            .Text = "0 registro(s) encontrado(s)."
        End With
        ' BarraEstado_Rotulo: ssplblTempoPesquisa 
        With iBarraEstado_Rotulo(1)
            .Name = "ssplblTempoPesquisa"
            .Size = New Size(384, 17)
            .Spring = True
            .Text = "Tempo: 00:00:00:000"
        End With
        ' Barra de Estado: sspBarraEstado
        With iBarraEstado
            ' Items are added in index order, so the record count sits to the left of the timer.
            .Items.AddRange(New ToolStripItem() {iBarraEstado_Rotulo(0), iBarraEstado_Rotulo(1)})
            .Location = New Point(0, 540)
            .Name = "sspBarraEstado"
            .Size = New Size(784, 22)
            .TabIndex = 2
            .Text = "Barra de Estado"
        End With
        ' Formulario    : frmPesquisaSimples_AtendimentosComerciais
        With iFormulario
            .AutoScaleDimensions = New SizeF(7.0!, 15.0!)
            .AutoScaleMode = AutoScaleMode.Font
            .ClientSize = New Size(784, 562)
            .Controls.Add(iBarraEstado)
            .Controls.Add(iCaixaGrupo(1))
            .Controls.Add(iCaixaGrupo(0))
            .Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
            ' KeyPreview sends key presses to the form's KeyDown and KeyUp handlers before the
            ' focused text box or grid receives them.
            .KeyPreview = True
            .Name = "frmPesquisaSimples_AtendimentosComerciais"
            .StartPosition = FormStartPosition.CenterScreen
            .Text = "Pesquisar Atendimentos Comerciais"
            .MaximizeBox = False
            .MinimizeBox = False
            .BackColor = SystemColors.Control
            .ForeColor = SystemColors.WindowText
            .Size = New Size(800, 600)
        End With
        ' Evento Formulario 
        AddHandler iFormulario.Activated, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Ativado
        AddHandler iFormulario.FormClosed, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Fechado
        AddHandler iFormulario.KeyDown, AddressOf EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaBaixo
        AddHandler iFormulario.KeyUp, AddressOf EventoPesquisaAtendimentoComerical_Formulario_TeclaPressionadaCima
        AddHandler iFormulario.Load, AddressOf EventoPesquisaAtendimentoComerical_Formulario_Carregando
        ' Eventos da CaixaTexto
        AddHandler iCaixaTexto(0).KeyDown, AddressOf EventoPesquisaAtendimentoComerical_CaixaTexto_TeclaPressionadaBaixo

        ' Eventos do botao
        AddHandler iBotao(0).Click, AddressOf EventoPesquisaAtendimentoComerical_BotaoPesquisa
        ' Eventos da grade de resultados 
        AddHandler iGradeDados.DoubleClick, AddressOf EventoPesquisaAtendimentoComercial_GradeDados_DuploClique
        AddHandler iGradeDados.KeyDown, AddressOf EventoPesquisaAtendimentoComercial_GradeDados_TeclaPressionadaBaixo

        ' Show(Me) is modeless and makes this form the owner. This method therefore returns at
        ' once, and whatever a choice in the grid does happens in the handlers attached above.
        iFormulario.Show(Me)
    End Sub

End Class
