Imports Modulos

''' <summary>
''' Inspeção técnica da unidade consumidora de uma ordem de serviço: data, técnico, situação
''' encontrada e observação, uma por OS (os_inspecao_tecnica), gravada também no histórico da OS.
''' </summary>
Public Class frmCadastroInspecaoTecnica

    ''' <summary>
    ''' Protocol and sub-protocol of the order of service; together they key the single inspection
    ''' row and its history line.
    ''' </summary>
    Private os_id As Long
    Private os_id_sub As Long
    Private id_uc As Integer

    ''' <summary>
    ''' Only stores the ids; the screen is filled in Load.
    ''' </summary>
    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Long, ByVal pIdUc As Integer)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
        id_uc = pIdUc
    End Sub

    Private Sub frmCadastroInspecaoTecnica_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Shown as "protocol-sub", e.g. 1500 and 2 give "1500-2".
        txtProtocolo.Text = os_id & "-" & os_id_sub
        txtUC.Text = id_uc & " - " & classPrincipal.GetValorCampoTabela("`nome`", "`uc`", "`id` = " & id_uc, "", False)
        ' An existing inspection for this order is loaded for editing. With none, the controls
        ' keep their defaults.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `os_inspecao_tecnica` WHERE `protocolo` = ? AND `sub_protocolo` = ?", os_id, os_id_sub)
        If Not rs.EOF Then
            dtpData.Value = rs.Fields("data_inspecao").Value
            txtTecnico.Text = rs.Fields("tecnico").Value.ToString
            cmbSituacao.Text = rs.Fields("situacao").Value.ToString
            txtObservacao.Text = rs.Fields("observacao").Value.ToString
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' Technician and situation must be filled in; the observation may stay empty.
        Dim strMensagem As String = classPrincipal.TestarCampos(txtTecnico, cmbSituacao)
        If strMensagem.Length > 0 Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If
        ' Deleting before inserting keeps one row per protocol and sub-protocol. The save time
        ' comes from the server's NOW(), and the user comes from classPrincipal.usuario.
        classMySQL.ExecutarParametros("DELETE FROM `os_inspecao_tecnica` WHERE `protocolo` = ? AND `sub_protocolo` = ?", os_id, os_id_sub)
        classMySQL.ExecutarParametros("INSERT INTO `os_inspecao_tecnica` (`protocolo`, `sub_protocolo`, `id_uc`, `data_inspecao`, `tecnico`, `situacao`, `observacao`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, NOW())",
                                      os_id, os_id_sub, id_uc, dtpData.Value, txtTecnico.Text.Trim, cmbSituacao.Text, txtObservacao.Text, classPrincipal.usuario.id)
        ' Every save adds a history line, so editing an inspection adds a further line rather than
        ' changing the earlier one.
        classPrincipal.GravarHistoricoOs("INSPEÇÃO TÉCNICA EM " & Format(dtpData.Value, "dd/MM/yyyy") & " POR " & txtTecnico.Text.Trim & ": " & cmbSituacao.Text, id_uc, 0, 0, os_id, os_id_sub)
        MsgBox("Inspeção técnica gravada.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
        Me.Close()
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
