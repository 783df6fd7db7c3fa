Imports Modulos
Imports Modulos.classPrincipal

''' <summary>
''' Comunicação ao consumidor do resultado do laudo de tensão de fornecimento do protocolo: o meio,
''' a data e o texto, gravados em comunicacao_tensao.
''' </summary>
Public Class frmComunicacaoTensaoFornecimento

    ''' <summary>
    ''' Protocol and sub-protocol identify both the report that is looked up and the communication
    ''' that is saved.
    ''' </summary>
    Dim protocolo As Long
    Dim sub_protocolo As Integer
    ''' <summary>
    ''' Set from the report in Load. Both stay 0 when there is no report, and Save is then disabled.
    ''' </summary>
    Dim id_laudo As Integer
    Dim id_uc As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub frmComunicacaoTensaoFornecimento_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtProtocolo.Text = protocolo & "-" & sub_protocolo
        ' Only the latest report for the protocol is used (highest id), so a newer report
        ' supersedes earlier ones.
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `laudo_tensao` WHERE `protocolo` = ? AND `protocolo_sub` = ? ORDER BY `id` DESC LIMIT 1", protocolo, sub_protocolo)
        If rst.RecordCount = 0 Then
            MsgBox("Não há laudo de tensão de fornecimento para o protocolo " & txtProtocolo.Text & ".", MsgBoxStyle.Exclamation, strTituloMensagem)
            btSalvar.Enabled = False
            Exit Sub
        End If
        id_laudo = rst.Fields("id").Value
        id_uc = rst.Fields("id_uc").Value
        ' Report summary, e.g. id 42 shows "Laudo N.º 00042". procedente = 1 shows "Procedente"
        ' with its type and any other value shows "Improcedente", followed by DRP and DRC beside
        ' their limits.
        txtLaudo.Text = "Laudo N.º " & Format(id_laudo, "00000") & " - " & IIf(rst.Fields("procedente").Value = 1, "Procedente (" & ValidarCampo(rst.Fields("tipo"), "") & ")", "Improcedente") &
                        " - DRP " & rst.Fields("drp").Value & "% (limite " & rst.Fields("drpm").Value & "%), DRC " & rst.Fields("drc").Value & "% (limite " & rst.Fields("drcm").Value & "%)"
        ' A draft letter is built from the report's dates and outcome. It is replaced below when a
        ' communication was already saved.
        txtTexto.Text = "Prezado(a) " & ValidarCampo(rst.Fields("nome_uc"), "") & ", a medição da tensão de fornecimento de " & Format(rst.Fields("data_inicial").Value, "dd/MM/yyyy") &
                        " a " & Format(rst.Fields("data_final").Value, "dd/MM/yyyy") & " concluiu que a sua reclamação é " &
                        IIf(rst.Fields("procedente").Value = 1, "procedente: a tensão ficou fora dos limites (" & ValidarCampo(rst.Fields("tipo"), "") & ") e será regularizada.", "improcedente: a tensão ficou dentro dos limites adequados.")
        ' A saved communication restores its date, means and text, so reopening the screen edits
        ' it instead of starting from the draft.
        rst = classMySQL.ExecutarParametros("SELECT * FROM `comunicacao_tensao` WHERE `protocolo` = ? AND `protocolo_sub` = ?", protocolo, sub_protocolo)
        If rst.RecordCount > 0 Then
            dtpData.Value = rst.Fields("data").Value
            cmbMeio.Text = rst.Fields("meio").Value
            txtTexto.Text = rst.Fields("texto").Value
        End If
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim strErro As String = TestarCampos(cmbMeio, txtTexto)
        If strErro <> "" Then
            MsgBox(strErro, MsgBoxStyle.Exclamation, strTituloMensagem)
            Exit Sub
        End If
        ' REPLACE INTO deletes and rewrites any row colliding on a unique key of
        ' comunicacao_tensao, so a later save overwrites an earlier one when such a key covers the
        ' protocol pair.
        classMySQL.ExecutarParametros("REPLACE INTO `comunicacao_tensao` (`protocolo`, `protocolo_sub`, `id_laudo`, `data`, `meio`, `texto`, `id_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?)",
                                      protocolo, sub_protocolo, id_laudo, dtpData.Value, cmbMeio.Text, txtTexto.Text, usuario.id)
        ' Each save adds a history line naming the report number and the means of communication.
        GravarHistoricoOs("Comunicado o resultado do Laudo de Tensão de Fornecimento N.º " & Format(id_laudo, "00000") & " por " & cmbMeio.Text, id_uc, 0, 0, protocolo, sub_protocolo)
        MsgBox("Comunicação gravada com sucesso.", MsgBoxStyle.Information, strTituloMensagem)
        Close()
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Close()
    End Sub

End Class
