Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

''' <summary>
''' Forwards an ombudsman complaint to a user of a sector, with a deadline and a note, hung on the
''' complaint's latest movement of type 1 (start) or pNivel; the user then sees it in the main
''' window's notification. While a forwarding is pending (status_enc "PE") the screen takes that
''' user's answer instead, as a movement of type 6, which frmReclamacaoOuvidoriaConclusao pairs
''' with the forwarding.
''' </summary>
Public Class frmReclamacaoOuvidoriaEncaminhamento

    ''' <summary>
    ''' Id of the complaint row this screen works on; every query, insert and update below is keyed
    ''' on it.
    ''' </summary>
    Private ilngIdOuvidoria As Long = 0
    Private istrStatusSub As String = ""
    ''' <summary>
    ''' The value "PE" puts the whole screen into answer mode. Load, the sector combo handler and
    ''' Save all branch on it.
    ''' </summary>
    Private istrStatusEnc As String = ""
    ''' <summary>
    ''' Movement type that Save pairs with type 1 when it looks up the movement the new forwarding
    ''' is attached to.
    ''' </summary>
    Private iintNivel As Integer = 1
    ''' <summary>
    ''' Set only in answer mode, from the open forwarding row. Save stamps data_termino on the row
    ''' with this id.
    ''' </summary>
    Private ilngIdEncaminhamento As Long = 0

    Public Sub New(ByVal pIdOuvidoria As Long, ByVal pStatusSub As String, ByVal pStatusEnc As String, ByVal pNivel As Integer, ByVal pObservacao As String)
        InitializeComponent()
        ilngIdOuvidoria = pIdOuvidoria
        istrStatusSub = pStatusSub
        istrStatusEnc = pStatusEnc
        iintNivel = pNivel
        ' This prefilled note is overwritten in answer mode, where Load replaces it with the note
        ' stored on the pending forwarding.
        txtObservacao.Text = pObservacao
    End Sub

    Private Sub frmReclamacaoOuvidoriaEncaminhamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The icon is read from Owner with no check, so the screen is expected to be shown with an
        ' owner.
        Icon = Owner.Icon

        txtProtocolo.Text = GetValorCampoTabela("CONCAT(`protocolo`, '/', `protocolo_sub`)", "`ouvidoria`", "`id` = " & ilngIdOuvidoria, "", True, "")
        ' Only a pending complaint is forwarded or answered.
        tsbSalvar.Enabled = (istrStatusSub = "PE")

        If istrStatusEnc = "PE" Then
            ' Takes the newest forwarding of this complaint that is still open (data_termino is
            ' NULL). It matches on id_ouvidoria_controle_ouvidoria, the column that Save fills
            ' with the complaint id.
            Dim rstEncaminhamento As ADODB.Recordset = ExecutarParametros("SELECT * FROM `ouvidoria_encaminhamento` WHERE `id_ouvidoria_controle_ouvidoria` = ? AND `data_termino` IS NULL ORDER BY `id` DESC LIMIT 1", ilngIdOuvidoria)
            If rstEncaminhamento.RecordCount > 0 Then
                ilngIdEncaminhamento = rstEncaminhamento.Fields("id").Value
                ' The combos get the stored sector and user descriptions as single plain items, so
                ' they show who the complaint went to. SelectedIndexChanged exits early in this
                ' mode, so these items stay in place.
                cmbSetor.Items.Add(ValidarCampo(rstEncaminhamento.Fields("descricao_ouvidoria_setor"), ""))
                cmbUsuario.Items.Add(ValidarCampo(rstEncaminhamento.Fields("descricao_ouvidoria_usuario"), ""))
                cmbSetor.SelectedIndex = 0
                cmbUsuario.SelectedIndex = 0
                dtpLimite.Value = ValidarCampo(rstEncaminhamento.Fields("data_limite"), dtpLimite.Value)
                txtObservacao.Text = ValidarCampo(rstEncaminhamento.Fields("observacao"), "")
            End If
            ' The forwarding fields are locked, so only the answer box stays editable.
            pnlEncaminhamento.Enabled = False
            Text = "Resposta do Encaminhamento"
        Else
            ' The default deadline is the complaint's data_prazo, or the server's date and time
            ' when no value comes back.
            dtpLimite.Value = GetValorCampoTabela("`data_prazo`", "`ouvidoria`", "`id` = " & ilngIdOuvidoria, GetDataHoraMySQL(), True, "")
            CarregaTabelaComboBox(cmbSetor, "ouvidoria_setor", "id", "descricao", "", "descricao", "ASC", Nothing, False)
            ' Forwarding mode takes no answer text.
            txtResposta.Enabled = False
        End If
    End Sub

    Private Sub frmReclamacaoOuvidoriaEncaminhamento_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Owner is cast to frmControleOuvidoria and its list is refreshed. Pesquisar is called
        ' late-bound by name, so renaming that method breaks only at run time.
        If TypeOf Owner Is frmControleOuvidoria Then
            CallByName(Owner, "Pesquisar", CallType.Method)
        End If
        Dispose()
    End Sub

    Private Sub cmbSetor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSetor.SelectedIndexChanged
        ' In answer mode the combos hold the stored items, and reloading users here would replace
        ' them.
        If istrStatusEnc = "PE" Then Exit Sub
        ' The sector's users are the program's users linked to it.
        cmbUsuario.DataSource = Nothing
        cmbUsuario.DisplayMember = "nome"
        cmbUsuario.ValueMember = "id"
        cmbUsuario.DataSource = Convert_Record_Set_To_DataTable(ExecutarParametros("SELECT `usuarios`.`id`, `usuarios`.`nome` FROM `ouvidoria_usuario_setor`, `usuarios` WHERE `usuarios`.`id` = `ouvidoria_usuario_setor`.`id_ouvidoria_usuario` AND `ouvidoria_usuario_setor`.`id_ouvidoria_setor` = ? ORDER BY `usuarios`.`nome`", GetValorComboBoxDDS(cmbSetor, 0)))
        ' No user is preselected, so Save's check makes the operator pick one.
        cmbUsuario.SelectedIndex = -1
    End Sub

    Private Sub tsbSalvar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbSalvar.Click
        If istrStatusEnc = "PE" Then
            If txtResposta.Text.Trim = "" Then
                MsgBox("Informe a resposta do encaminhamento!", MsgBoxStyle.Exclamation, strTituloMensagem)
                Exit Sub
            End If
        ElseIf cmbSetor.SelectedIndex < 0 Or cmbUsuario.SelectedIndex < 0 Then
            MsgBox("Informe o setor e o usuário do encaminhamento!", MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If

        Try
            ' The statements of each mode commit or roll back together, so the forwarding rows,
            ' the movement and status_enc never disagree.
            dbConnection.Execute("START TRANSACTION")
            If istrStatusEnc = "PE" Then
                ' Closes the pending forwarding, records the answer as a movement, and sets
                ' status_enc to ND so the next opening is in forwarding mode.
                ExecutarParametros("UPDATE `ouvidoria_encaminhamento` SET `data_termino` = NOW() WHERE `id` = ?", ilngIdEncaminhamento)
                ' INSERT ... SELECT copies the id and description of type 6 from
                ' ouvidoria_controle_tipos. If that type row is missing, no movement is inserted
                ' and no error is raised.
                ExecutarParametros("INSERT INTO `ouvidoria_controle` (`id_ouvidoria`, `id_ouvidoria_controle_tipos`, `descricao_ouvidoria_controle_tipos`, `data_movimento`, `motivo`, `id_usuario`, `nome_usuario`, `data_hora_usuario`) " &
                                   "SELECT ?, `id`, `descricao`, NOW(), ?, ?, ?, NOW() FROM `ouvidoria_controle_tipos` WHERE `id` = 6",
                                   ilngIdOuvidoria, txtResposta.Text, usuario.id, usuario.nome)
                ExecutarParametros("UPDATE `ouvidoria` SET `status_enc` = 'ND' WHERE `id` = ?", ilngIdOuvidoria)
            Else
                ' Finds the newest movement of type 1 or iintNivel. For example, iintNivel 3 gives
                ' IN (1, 3), and the highest such id wins. When there is none, the default 0 is
                ' used.
                Dim lngIdControle As Long = GetValorCampoTabela("`id`", "`ouvidoria_controle`", "`id_ouvidoria` = " & ilngIdOuvidoria & " AND `id_ouvidoria_controle_tipos` IN (1, " & iintNivel & ")", 0, True, "`id` DESC")
                ExecutarParametros("INSERT INTO `ouvidoria_encaminhamento` (`id_ouvidoria_controle`, `id_ouvidoria_controle_ouvidoria`, `id_ouvidoria_setor`, `descricao_ouvidoria_setor`, `id_ouvidoria_usuario`, `descricao_ouvidoria_usuario`, `observacao`, `data_inicio`, `data_limite`, `id_usuario`, `nome_usuario`, `data_hora_usuario`) " &
                                   "VALUES (?, ?, ?, ?, ?, ?, ?, NOW(), ?, ?, ?, NOW())",
                                   lngIdControle, ilngIdOuvidoria, GetValorComboBoxDDS(cmbSetor, 0), GetValorComboBoxDDS(cmbSetor, 1),
                                   GetValorComboBoxDDS(cmbUsuario, 0), GetValorComboBoxDDS(cmbUsuario, 1), txtObservacao.Text,
                                   Format(dtpLimite.Value, "yyyy-MM-dd HH:mm:ss"), usuario.id, usuario.nome)
                ' PE makes the next opening of this screen take the user's answer.
                ExecutarParametros("UPDATE `ouvidoria` SET `status_enc` = 'PE' WHERE `id` = ?", ilngIdOuvidoria)
            End If
            dbConnection.Execute("COMMIT")
            MsgBox("O encaminhamento da Ouvidoria foi gravado com sucesso!", MsgBoxStyle.Information, strTituloMensagem)
            Close()
        Catch ex As Exception
            MsgBox("Erro " & ex.Message, MsgBoxStyle.Critical, strTituloMensagem)
            ' Any failing statement undoes the whole transaction, and the screen stays open for
            ' another try.
            dbConnection.Execute("ROLLBACK")
        End Try
    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbFechar.Click
        Close()
    End Sub

End Class
