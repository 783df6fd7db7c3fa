Imports Modulos

''' <summary>
''' Form that records the cancellation of one service order, identified by its protocol and
''' sub-protocol pair. It loads the order's details when opened. On save it inserts a cancellation
''' row, writes a history entry, updates the order and asks the parent form to refresh.
''' </summary>
Public Class frmOrdemServicoCancelamento

    ''' <summary>
    ''' os_id and os_id_sub key both the read of the `os` row and, through the protocol text boxes,
    ''' the later insert and update.
    ''' </summary>
    Dim os_id As Long
    Dim os_id_sub As Integer
    Dim os_id_consumidor As Integer
    ''' <summary>
    ''' Salvar uses os_id_uc to decide which history argument receives os_id_consumidor.
    ''' </summary>
    Dim os_id_uc As Integer

    ''' <summary>
    ''' After saving, Salvar calls this form's Pesquisar method by name, so the parent must expose a
    ''' method with that name that needs no arguments.
    ''' </summary>
    Dim pfrmFormPai As Form = Nothing

    ''' <summary>
    ''' Only stores the identifiers; the database is read when the Load event fires.
    ''' </summary>
    Public Sub New(ByVal pForm As Form, ByVal pId As Long, ByVal pIdSub As Integer, ByVal pIdConsumidor As Integer, ByVal pIdUc As Integer)

        Call InitializeComponent()

        Me.os_id = pId
        Me.os_id_sub = pIdSub
        Me.os_id_consumidor = pIdConsumidor
        Me.os_id_uc = pIdUc

        Me.pfrmFormPai = pForm

    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.Escape) Then
            ' Suppressing the key press keeps Escape from reaching the focused control while the
            ' form closes.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOrdemServicoVisualizacao_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Call LocalizarSolicitacao()
        txtHora.Text = classPrincipal.BuscarHoraAtual()
    End Sub

    ''' <summary>
    ''' Reads the order matching id and id_sub into the display boxes. If no row matches, the boxes
    ''' stay empty but focus still moves to the reason box. Null date columns become empty text
    ''' rather than being passed to Format.
    ''' </summary>
    Private Sub LocalizarSolicitacao()
        Dim ssql As String = ""
        Dim rs_acao As New ADODB.Recordset()
        Dim rs_motivo As New ADODB.Recordset()

        ssql = "SELECT * "
        ssql = ssql & "FROM `os` "
        ssql = ssql & "WHERE `id` = " & Me.os_id & " "
        ssql = ssql & "AND `id_sub` = " & Me.os_id_sub & " "
        If classMySQL.Consultar(ssql, rs_acao, True, True) Then

            If rs_acao.RecordCount > 0 Then

                txtProtocolo.Text = os_id
                txtSubProtocolo.Text = os_id_sub

                If (Not IsDBNull(rs_acao.Fields("id_motivo").Value)) Then
                    ' The reason code is padded to five digits, so 42 shows as "00042 - " followed
                    ' by its description.
                    txtMotivo.Text = Format(rs_acao.Fields("id_motivo").Value, "00000") & " - " & rs_acao.Fields("descricao_motivo").Value.ToString
                End If

                txtHistorico.Text = rs_acao.Fields("historico").Value.ToString
                txtPrazo.Text = rs_acao.Fields("prazo").Value.ToString

                txtSolicitante.Text = rs_acao.Fields("solicitante").Value.ToString
                ' Prefills the cancellation requester with the order's requester, which the user
                ' may change.
                txtSolicitanteCancelamento.Text = rs_acao.Fields("solicitante").Value.ToString

                txtNovaligacao.Text = rs_acao.Fields("uc_nova_ligacao").Value.ToString

                If (IsDBNull(rs_acao.Fields("data").Value)) Then
                    txtDataOs.Text = ""
                Else
                    txtDataOs.Text = Format(rs_acao.Fields("data").Value, "dd/MM/yyyy")
                End If

                If (IsDBNull(rs_acao.Fields("data_agendamento").Value)) Then
                    txtDataAgendamento.Text = ""
                Else
                    txtDataAgendamento.Text = Format(rs_acao.Fields("data_agendamento").Value, "dd/MM/yyyy")
                End If

                If (IsDBNull(rs_acao.Fields("data_conclusao").Value)) Then
                    txtDataConclusao.Text = ""
                Else
                    txtDataConclusao.Text = Format(rs_acao.Fields("data_conclusao").Value, "dd/MM/yyyy")
                End If

                If (IsDBNull(rs_acao.Fields("data_reprovacao").Value)) Then
                    txtDataReprovacao.Text = ""
                Else
                    txtDataReprovacao.Text = Format(rs_acao.Fields("data_reprovacao").Value, "dd/MM/yyyy")
                End If

            End If

            txtMotivoCancelamento.Focus()

            rs_acao.Close()

        End If
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As System.EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As System.EventArgs) Handles btSalvar.Click
        Call Salvar()
    End Sub

    ''' <summary>
    ''' Writes nothing unless TestarCampos returns an empty message for the three required boxes.
    ''' </summary>
    Private Sub Salvar()
        Dim ssql As String = ""
        Dim dDataHora As DateTime = classPrincipal.GetDataHoraMySQL()

        ' Bound 2 gives three slots, indices 0 to 2.
        Dim controles(2) As Control

        controles(0) = txtMotivoCancelamento
        controles(1) = txtSolicitanteCancelamento
        controles(2) = txtHora

        Dim mensagem As String = classPrincipal.TestarCampos(controles)

        If mensagem.Length > 0 Then
            MsgBox(mensagem, vbExclamation, "Informação requerida")
        Else

            'Grava o cancelamento
            ssql = "insert into os_cancelamento set "
            ssql = ssql & "protocolo=" & txtProtocolo.Text & ","
            ssql = ssql & "sub_protocolo=" & txtSubProtocolo.Text & ","
            ' Backslashes and single quotes are doubled so the typed text stays inside the quoted
            ' MySQL literal.
            ssql = ssql & "motivo='" & Replace(Replace(txtMotivoCancelamento.Text, "\", "\\"), "'", "''") & "',"
            ssql = ssql & "solicitante='" & Replace(Replace(txtSolicitanteCancelamento.Text, "\", "\\"), "'", "''") & "',"
            ssql = ssql & "id_usuario=" & classPrincipal.usuario.id & ","
            ' The event time combines the date and hour boxes, so an hour of "14:30" is stored as
            ' "14:30:00". data_hora_usuario instead holds the time read from GetDataHoraMySQL at
            ' the start of Salvar.
            ssql = ssql & "data_hora='" & Format(CDate(txtData.Text & " " & txtHora.Text), "yyyy-MM-dd HH:mm:ss") & "',"
            ssql = ssql & "data_hora_usuario='" & Format(dDataHora, "yyyy-MM-dd HH:mm:ss") & "'"

            classMySQL.Executar(ssql, True, True, 0)
            ' With os_id_uc 0 and consumer 15, the arguments are (0, 0, 15). With os_id_uc 7, they
            ' are (7, 15, 0).
            classPrincipal.GravarHistoricoOs("O.S CANCELADA - MOTIVO: " & txtMotivoCancelamento.Text, Me.os_id_uc, IIf(Me.os_id_uc = 0, 0, Me.os_id_consumidor), IIf(Me.os_id_uc = 0, Me.os_id_consumidor, 0), txtProtocolo.Text, txtSubProtocolo.Text, txtNovaligacao.Text)

            'Atualiza o status para CANCELADO
            ssql = "update os set "

            ' Reuses the same date and hour expression as the cancellation row, so both records
            ' carry the same moment.
            ssql = ssql & "data_cancelamento='" & Format(CDate(txtData.Text & " " & txtHora.Text), "yyyy-MM-dd HH:mm:ss") & "', "
            ssql = ssql + "status='Cancelamento'"

            ssql = ssql & "WHERE id = " & txtProtocolo.Text & " "
            ssql = ssql & "AND id_sub = " & txtSubProtocolo.Text

            classMySQL.Executar(ssql, True, True, 0)

            ' Late-bound call that makes the parent run its Pesquisar method.
            CallByName(pfrmFormPai, "Pesquisar", CallType.Method)

            Me.Close()
        End If

    End Sub

    Private Sub txtHoraSaidaLostFocus(sender As Object, e As System.EventArgs) Handles txtHora.LostFocus
        ' Colons are removed before counting. "9:3" leaves 2 characters and is replaced by the
        ' current time, while "09:30" leaves 4 and is kept.
        If Len(Trim(Replace(txtHora.Text, ":", ""))) < 4 Then
            txtHora.Text = classPrincipal.BuscarHoraAtual()
        End If
    End Sub

    Private Sub ExecutarGotFocus(sender As Object, e As System.EventArgs) Handles txtHora.GotFocus, txtMotivoCancelamento.GotFocus, txtSolicitanteCancelamento.GotFocus
        ' sender is used late-bound, so SelectAll is resolved on whichever of the three boxes
        ' received focus.
        sender.SelectAll()
    End Sub

End Class
