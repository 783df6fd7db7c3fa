' Shows one service order read-only. The constructor stores the order's id and sub-id and hides
' every print button. On Load, LocalizarSolicitacao runs three queries in order: the os row, then
' the UC row from either uc or uc_nova_ligacao, then the history list. The os row sets id_uc and
' uc_nova_ligacao, which the second query needs, so that order must stay. Closing, by button or
' Escape, brings the owner form to the front and disposes this one.
Partial Public Class frmOrdemServicoVisualizacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Zero means the order belongs to a reclamante and not a consumidor; a null column also gives
    ''' 0 through Val.
    ''' </summary>
    Dim id_consumidor As Integer = 0

    ''' <summary>
    ''' pId and pIdSub must be stored before Load, because LocalizarSolicitacao reads os_id and
    ''' os_id_sub to find the row.
    ''' </summary>
    Public Sub New(ByVal pId As Long, ByVal pIdSub As Integer)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        os_id = pId
        os_id_sub = pIdSub


        ' Each print button is both disabled and hidden, so this view offers no printing.
        Me.btImpAcompanhamento.Enabled = False
        Me.btImpAcompanhamento.Visible = False
        Me.btImpContratoNovaLigacao.Enabled = False
        Me.btImpContratoNovaLigacao.Visible = False
        Me.btImpCroqui.Enabled = False
        Me.btImpCroqui.Visible = False
        Me.btImpReclamacao.Enabled = False
        Me.btImpReclamacao.Visible = False
        Me.btImpSolicitacao.Enabled = False
        Me.btImpSolicitacao.Visible = False
        Me.btImpVistoria.Enabled = False
        Me.btImpVistoria.Visible = False
        Me.btImpOsAvisoCorte.Enabled = False
        Me.btImpOsAvisoCorte.Visible = False
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The form must be shown with an owner, or Owner is Nothing here.
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    Private Sub frmOrdemServicoVisualizacao_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Suppressing the key keeps Escape from also reaching the focused control.
            e.SuppressKeyPress = True
            Me.Close()
        End If
    End Sub

    Private Sub frmOrdemServicoVisualizacao_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.LocalizarSolicitacao()
    End Sub

    ''' <summary>
    ''' Preenche a tela com a OS os_id-os_id_sub, a sua UC e o seu histórico, e guarda a UC, o consumidor e se a
    ''' UC é de nova ligação, que as impressões usam.
    ''' </summary>
    Private Sub LocalizarSolicitacao()
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT * FROM `os` WHERE `id` = ? AND `id_sub` = ?", os_id, os_id_sub)

        ' With no matching row, the boxes stay unchanged and id_uc, id_consumidor and
        ' uc_nova_ligacao keep their earlier values for the next queries.
        If Not rs.EOF Then
            txtProtocolo.Text = os_id
            txtSubProtocolo.Text = os_id_sub
            txtDescrSolicitacao.Text = rs.Fields("id_class_comercial").Value & " - " & rs.Fields("descr_class_comercial").Value.ToString
            txtMotivo.Text = rs.Fields("descricao_motivo").Value.ToString
            txtHistorico.Text = rs.Fields("historico").Value.ToString
            txtPrazo.Text = rs.Fields("prazo").Value.ToString
            txtSolicitante.Text = rs.Fields("solicitante").Value.ToString
            ' For example, status "Aberta" with status_sub 2 shows "Aberta 2", and a null
            ' status_sub shows just "Aberta".
            txtStatus.Text = rs.Fields("status").Value.ToString & IIf(IsDBNull(rs.Fields("status_sub").Value), "", " " & rs.Fields("status_sub").Value.ToString)
            ' Appending "" turns a null into an empty string, which Val reads as 0;
            ' uc_nova_ligacao is True only when the column equals 1.
            id_uc = Val(rs.Fields("id_uc").Value & "")
            id_consumidor = Val(rs.Fields("id_consumidor").Value & "")
            uc_nova_ligacao = Val(rs.Fields("uc_nova_ligacao").Value & "") = 1
            ' Sem consumidor, a OS é de um reclamante
            rbConsumidor.Checked = id_consumidor > 0
            rbReclamante.Checked = id_consumidor = 0
            ' A consumidor of 15 shows 15; with 0 it shows id_reclamante, or an empty box when
            ' that is null.
            txtCodigoReclamante.Text = IIf(id_consumidor > 0, id_consumidor, rs.Fields("id_reclamante").Value & "")
            txtNomeReclamante.Text = rs.Fields("nome").Value.ToString
            For Each par As Object() In New Object()() {New Object() {txtDataSolicitacao, "data"}, New Object() {txtDataAgendamento, "data_agendamento"}, New Object() {txtDataAlocacao, "data_atend_alocacao"},
                                                         New Object() {txtDataChegada, "data_atend_chegada"}, New Object() {txtLocalizacao, "data_atend_localizacao"}, New Object() {txtDesalocacao, "data_atend_desalocacao"},
                                                         New Object() {txtConclusao, "data_conclusao"}, New Object() {txtCancelamento, "data_cancelamento"}, New Object() {txtReprovacao, "data_reprovacao"}}
                ' Null dates leave the box empty; the others show as day/month/year with 24-hour
                ' time.
                CType(par(0), TextBox).Text = If(IsDBNull(rs.Fields(par(1)).Value), "", Format(rs.Fields(par(1)).Value, "dd/MM/yyyy HH:mm:ss"))
            Next
        End If

        ' O endereço, o medidor, o trafo e a rota, da UC ou da UC de nova ligação da OS.
        rs = Modulos.classMySQL.ExecutarParametros("SELECT `u`.*, IFNULL((SELECT `descricao_transformador` FROM `" & Modulos.classPrincipal.strBD_Medicao & "`.`medidor` WHERE `id` = `u`.`id_medidor`), '') AS `trafo` FROM `" & IIf(uc_nova_ligacao, "uc_nova_ligacao", "uc") & "` `u` WHERE `u`.`id` = ?", id_uc)
        ' The table name comes from only two literal choices; trafo comes from the medidor table
        ' in the strBD_Medicao schema, and IFNULL makes it empty when no medidor matches.
        If Not rs.EOF Then
            For Each par As Object() In New Object()() {New Object() {txtEndereco, "endereco"}, New Object() {txtNumero, "numero"}, New Object() {txtComplemento, "complemento"}, New Object() {txtBairro, "bairro"},
                                                         New Object() {txtMunicipio, "cidade"}, New Object() {txtUf, "uf"}, New Object() {txtCep, "cep"}, New Object() {txtRota, "rota"}, New Object() {txtSequencia, "sequencia"},
                                                         New Object() {txtNumeroMedidor, "numero_medidor"}, New Object() {txtDescricaoTransformador, "trafo"}}
                ' Null fields give an empty text.
                CType(par(0), Control).Text = rs.Fields(par(1)).Value.ToString
            Next
            TxtZonaLivroConta.Text = Modulos.classPrincipal.FormatZonaLivroConta(rs.Fields("zlc").Value)
        End If

        ' The match is on os_id only, so history from every sub-id of the protocol is listed,
        ' newest first.
        rs = Modulos.classMySQL.ExecutarParametros("SELECT `data`, `historico` FROM `os_historico` WHERE `id_atendimento` = ? ORDER BY `data` DESC", os_id)
        ' Clearing first keeps repeated calls from adding the same rows twice.
        lvHistorico.Items.Clear()
        Do Until rs.EOF
            ' One data value fills two columns: the date goes in the item and the time in the
            ' first sub-item.
            With lvHistorico.Items.Add(Format(rs.Fields("data").Value, "dd/MM/yyyy"))
                .SubItems.Add(Format(rs.Fields("data").Value, "HH:mm:ss"))
                .SubItems.Add(rs.Fields("historico").Value.ToString)
            End With
            ' Without MoveNext the loop would never reach EOF.
            rs.MoveNext()
        Loop
    End Sub

    Private Sub LocalizarMovtoVeiculo()

        Dim Sql As String = ""

    End Sub

End Class
