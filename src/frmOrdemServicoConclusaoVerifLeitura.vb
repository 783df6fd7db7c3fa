Imports Modulos

''' <summary>
''' Conclusão da verificação de leitura (30.06): mostra a OS e o medidor da UC e grava na conclusão
''' a leitura encontrada. A aferição e a religação, que também concluem com a leitura do medidor,
''' herdam esta tela; a religação acrescenta a atualização da UC (AtualizarUnidade).
''' </summary>
Public Class frmOrdemServicoConclusaoVerifLeitura

    ' Variaveis do formulario
    Protected protocolo As String = ""
    ''' <summary>
    ''' protocolo and sub_protocolo are the order's keys (os.id and os.id_sub) in every query of
    ''' this form and its subclasses; protocolo is held as text, so the Long passed to New is
    ''' converted when it is assigned.
    ''' </summary>
    Protected sub_protocolo As Integer = 0

    ''' <summary>
    ''' Both keys are stored after InitializeComponent and before the form is shown, because the
    ''' Load handler reads them to fill the screen.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    ''' <summary>
    ''' On close, an owner named frmOrdemServico has its Pesquisar method run so its list shows the
    ''' new status; any owner is then brought to the front, and the form disposes itself.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoVerifLeitura_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not Me.Owner Is Nothing Then
            Select Case Me.Owner.Name
                Case "frmOrdemServico"
                    ' CallByName looks up Pesquisar by name at run time, so renaming or removing
                    ' that public method on the owner form fails only when this line runs, not at
                    ' compile time.
                    CallByName(Me.Owner, "Pesquisar", Microsoft.VisualBasic.CallType.Method)
            End Select

            Me.Owner.BringToFront()
        End If
        Me.Dispose()
    End Sub

    Private Sub frmOrdemServicoConclusaoVerifLeitura_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The order of steps matters: the header and meter are filled first, then the history, and
    ''' then the conclusion date defaults to the value from BuscaUltimaDesalocacaoOS. ConcluirOs
    ''' later checks that date against the opening date shown in txtDataSolicitacao.
    ''' </summary>
    Private Sub frmOrdemServicoConclusaoVerifLeitura_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        LocalizarOS(protocolo, sub_protocolo)
        ListarHistorico()
        dtpDataConclusao.Value = BuscaUltimaDesalocacaoOS(protocolo, sub_protocolo)
    End Sub

    ''' <summary>
    ''' Preenche o cabeçalho com a OS pId-pIdSub e o medidor instalado na UC dela; sem linha, os
    ''' campos ficam como estão.
    ''' </summary>
    Private Sub LocalizarOS(ByVal pId As String, ByVal pIdSub As Integer)
        ' The LEFT JOIN keeps the order row even when no uc row matches; id_medidor then comes
        ' back NULL and the meter lookup below is skipped.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `os`.`data`, `os`.`id_class_comercial`, `os`.`descr_class_comercial`, `os`.`solicitante`, `os`.`descricao_motivo`, `os`.`prazo`, `os`.`ti`, `os`.`id_uc`, `os`.`id_reclamante`, `os`.`nome`, `os`.`historico`, `uc`.`id_medidor` " &
                                                                  "FROM `os` LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` WHERE `os`.`id` = ? AND `os`.`id_sub` = ?", pId, pIdSub)

        If Not rs.EOF Then
            txtCodigo.Text = pId
            txtSubCodigo.Text = pIdSub
            txtDataSolicitacao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm:ss")
            ' Appending "" turns a DBNull into empty text, just as .ToString does on the other
            ' fields, so NULL columns show as blank boxes.
            txtCodigoComercial.Text = rs.Fields("id_class_comercial").Value & ""
            txtDescrCodComercial.Text = rs.Fields("descr_class_comercial").Value.ToString
            txtNomeSolicitante.Text = rs.Fields("solicitante").Value.ToString
            txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
            txtCodigoVar.Text = rs.Fields("id_uc").Value.ToString
            txtDescricaoVar.Text = rs.Fields("nome").Value.ToString
            txtTI.Text = rs.Fields("ti").Value.ToString
            txtPrazo.Text = rs.Fields("prazo").Value & ""
            txtHistorico.Text = rs.Fields("historico").Value.ToString
            ' The due date is the opening date plus prazo days: an order opened on 10/03 with
            ' prazo 5 shows 15/03. Val gives 0 for an empty or non-numeric prazo, which shows
            ' "<Sem prazo>".
            If Val(txtPrazo.Text) > 0 Then
                txtDataVencto.Text = Format(CDate(rs.Fields("data").Value).AddDays(Val(txtPrazo.Text)), "dd/MM/yyyy")
            Else
                txtDataVencto.Text = "<Sem prazo>"
            End If

            ' Localiza o medidor da UC
            If Val(rs.Fields("id_medidor").Value & "") > 0 Then LocalizarMedidor(rs.Fields("id_medidor").Value)
        End If
    End Sub

    ''' <summary>
    ''' The meter is read from the measurement database named by classPrincipal.strBD_Medicao. A
    ''' missing meter only warns and does not fill txtCodigoMedidor, and ConcluirOs checks that box
    ''' to decide whether a reading is required.
    ''' </summary>
    Private Sub LocalizarMedidor(ByVal pIdMedidor As Long)
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `descricao_fabricante`, `modelo`, `numero`, `numero_digitos`, `descricao_tipo_medidor`, `descricao_tensao`, `descricao_corrente`, `const_kwh`, `ultima_leitura_kwh`, `lacre_medidor`, `lacre_caixa`, `outros_lacres` " &
                                                                  "FROM `" & classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` = ?", pIdMedidor)

        If rs.EOF Then
            MsgBox("O medidor '" & pIdMedidor & "' não foi localizado!", MsgBoxStyle.Exclamation)
        Else
            txtCodigoMedidor.Text = pIdMedidor
            txtMarca.Text = rs.Fields("descricao_fabricante").Value.ToString
            txtModelo.Text = rs.Fields("modelo").Value.ToString
            txtNrMedidor.Text = rs.Fields("numero").Value.ToString
            txtNrDigitos.Text = rs.Fields("numero_digitos").Value.ToString
            txtTipoMedidor.Text = rs.Fields("descricao_tipo_medidor").Value.ToString
            txtTensao.Text = rs.Fields("descricao_tensao").Value.ToString
            txtCorrente.Text = rs.Fields("descricao_corrente").Value.ToString
            txtConstante.Text = rs.Fields("const_kwh").Value.ToString
            ' The meter's last recorded reading fills the reading box in advance. Whatever text
            ' the box holds at conclusion is saved as medidor_leitura_kwh, so the user overwrites
            ' it with the current reading.
            txtMedidorLeitura.Text = rs.Fields("ultima_leitura_kwh").Value.ToString
            txtLacreMedidor.Text = rs.Fields("lacre_medidor").Value.ToString
            txtLacreCaixa.Text = rs.Fields("lacre_caixa").Value.ToString
            txtOutrosLacres.Text = rs.Fields("outros_lacres").Value.ToString
        End If
    End Sub

    Private Sub ListarHistorico()
        ' History is filtered only by protocol (id_atendimento), so entries of every sub-protocol
        ' of the same protocol are listed, newest first.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `data`, `historico` FROM `os_historico` WHERE `id_atendimento` = ? ORDER BY `data` DESC", protocolo)

        ' The list is cleared first so that a repeated call does not duplicate rows.
        lvHistorico.Items.Clear()
        Do While Not rs.EOF
            ' Each history entry gives one row: the date in the first column, then the time and
            ' the text as subitems.
            With lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
                .SubItems.Add(Format(rs.Fields("data").Value, "HH:mm:ss"))
                .SubItems.Add(rs.Fields("historico").Value.ToString)
            End With
            rs.MoveNext()
        Loop
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btConcluir_Click(sender As System.Object, e As System.EventArgs) Handles btConcluir.Click
        ConcluirOs(True) 'True = Concluir
    End Sub

    Private Sub btReprovar_Click(sender As System.Object, e As System.EventArgs) Handles btReprovar.Click
        ConcluirOs(False) 'False = Reprovar
    End Sub

    Private Sub txtMedidorLeitura_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtMedidorLeitura.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, sender)
    End Sub

    ''' <summary>
    ''' Conclui a OS na data de dtpDataConclusao. Reprovada, grava a observação como motivo em
    ''' os_reprovacao; aprovada, grava em os_conclusao o medidor e a leitura informada e atualiza a
    ''' UC (AtualizarUnidade).
    ''' </summary>
    Private Sub ConcluirOs(ByVal aprovada As Boolean)
        ' Answering No aborts with nothing written; the prompt shows the exact date and time that
        ' will be stored.
        If MessageBox.Show("Tem certeza que deseja " & If(aprovada, "concluir", "reprovar") & " esta Ordem de Serviço com a data de " & dtpDataConclusao.Value.ToString("dd/MM/yyyy : HH:mm:ss"), "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Return
        End If

        ' A reading is required only when approving and a meter was found. An order whose UC has
        ' no meter concludes with an empty reading.
        If aprovada And txtCodigoMedidor.Text <> "" And txtMedidorLeitura.Text.Trim = "" Then
            MsgBox("É necessário informar a leitura atual do medidor.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtMedidorLeitura.Focus()
            Return
        End If

        ' A rejection needs an observation because that text becomes the motivo row in
        ' os_reprovacao.
        If Not aprovada And txtObservacao.Text.Trim = "" Then
            MsgBox("Informar na observação o motivo da reprovação antes de continuar.", MsgBoxStyle.Exclamation, "Informação requerida")
            txtObservacao.Focus()
            Return
        End If

        ' The opening date is parsed back from its displayed text. Only a strictly earlier
        ' conclusion is refused, so a conclusion at the same second passes.
        If dtpDataConclusao.Value < Convert.ToDateTime(txtDataSolicitacao.Text) Then
            MsgBox("A data e hora de conclusão deve ser maior do que a data e hora de abertura da OS!", MsgBoxStyle.Exclamation, "Atenção")
            Return
        End If

        ' strData is in MySQL datetime form and is the one timestamp used for data_conclusao,
        ' data_reprovacao, os_conclusao.data and os_reprovacao.data_hora.
        Dim strData As String = Format(dtpDataConclusao.Value, "yyyy-MM-dd HH:mm:ss")
        Dim strStatusSub As String = IIf(aprovada, "Aprovada", "Reprovada")

        ' Both outcomes set status to 'Concluída', and status_sub tells them apart. strStatusSub
        ' is passed twice because the SQL IF compares that parameter: data_reprovacao receives
        ' strData only for 'Reprovada' and otherwise keeps its stored value.
        classMySQL.ExecutarParametros("UPDATE `os` SET `data_conclusao` = ?, `data_reprovacao` = IF(? = 'Reprovada', ?, `data_reprovacao`), `status` = 'Concluída', `status_sub` = ? WHERE `id` = ? AND `id_sub` = ?",
                                      strData, strStatusSub, strData, strStatusSub, protocolo, sub_protocolo)

        ' The ids are read back from the order. Val of the value joined with "" maps NULL to 0, so
        ' an order with no consumer gives consumidor = 0.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `id_uc`, `id_consumidor`, `id_reclamante` FROM `os` WHERE `id` = ? AND `id_sub` = ?", protocolo, sub_protocolo)
        Dim uc As Integer = Val(rs.Fields("id_uc").Value & "")
        Dim consumidor As Integer = Val(rs.Fields("id_consumidor").Value & "")
        Dim reclamante As Integer = Val(rs.Fields("id_reclamante").Value & "")

        If Not aprovada Then
            classMySQL.ExecutarParametros("INSERT INTO `os_reprovacao` (`protocolo`, `sub_protocolo`, `motivo`, `data_hora`, `data_hora_usuario`, `id_usuario`) VALUES (?, ?, ?, ?, NOW(), ?)",
                                          protocolo, sub_protocolo, txtObservacao.Text, strData, classPrincipal.usuario.id)
        Else
            ' Deleting before inserting keeps a single os_conclusao row per order when an order is
            ' concluded again.
            classMySQL.ExecutarParametros("DELETE FROM `os_conclusao` WHERE `id` = ? AND `id_sub` = ?", protocolo, sub_protocolo)
            ' The id_ramal subquery copies the UC's current branch line. MAX over no matching UC
            ' row is NULL and IFNULL turns it into 0. The meter columns take the text boxes as
            ' shown on screen.
            classMySQL.ExecutarParametros("INSERT INTO `os_conclusao` (`id`, `id_sub`, `data`, `id_class_comercial`, `descr_class_comercial`, `historico`, `id_medidor`, `medidor_marca`, `medidor_modelo`, `medidor_numero`, `medidor_num_digitos`, `medidor_tensao`, `medidor_corrente`, `medidor_constante`, `medidor_leitura_kwh`, `medidor_lacre`, `medidor_lacre_caixa`, `medidor_outros_lacres`, `id_ramal`, `id_usuario`, `data_hora_usuario`) " &
                                          "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, (SELECT IFNULL(MAX(`id_ramal`), 0) FROM `uc` WHERE `id` = ?), ?, NOW())",
                                          protocolo, sub_protocolo, strData, txtCodigoComercial.Text, txtDescrCodComercial.Text, txtObservacao.Text, Val(txtCodigoMedidor.Text), txtMarca.Text, txtModelo.Text, txtNrMedidor.Text, txtNrDigitos.Text, txtTensao.Text, txtCorrente.Text, txtConstante.Text, txtMedidorLeitura.Text, txtLacreMedidor.Text, txtLacreCaixa.Text, txtOutrosLacres.Text, uc, classPrincipal.usuario.id)

            ' The UC is updated only on approval and after os_conclusao is written. The base
            ' method does nothing, while the reconnection form overrides it and returns at once
            ' when uc is 0.
            AtualizarUnidade(uc, consumidor)
        End If

        ' One history line always records the outcome, for example "{100-2} X-Y: CONCLUÍDA C/
        ' REPROVAÇÃO". A second line with the observation is added only when that text is not
        ' blank.
        classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": CONCLUÍDA " & IIf(aprovada, "C/ APROVAÇÃO", "C/ REPROVAÇÃO"), uc, consumidor, reclamante, protocolo, sub_protocolo)
        If txtObservacao.Text.Trim <> "" Then
            classPrincipal.GravarHistoricoOs("{" & protocolo & "-" & sub_protocolo & "} " & txtCodigoComercial.Text & "-" & txtDescrCodComercial.Text & ": " & txtObservacao.Text, uc, consumidor, reclamante, protocolo, sub_protocolo)
        End If

        ' Closing raises FormClosed, which refreshes the owning order list.
        Me.Close()
    End Sub

    ''' <summary>
    ''' O que a conclusão aprovada muda na UC pIdUc; a verificação de leitura e a aferição só gravam
    ''' a leitura e não mudam a UC.
    ''' </summary>
    Protected Overridable Sub AtualizarUnidade(ByVal pIdUc As Integer, ByVal pIdConsumidor As Integer)
    End Sub

End Class
