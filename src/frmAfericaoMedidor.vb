Imports Modulos

''' <summary>
''' Aferição do medidor de uma ordem de serviço: medidor, leitura, erro medido e resultado, uma por
''' OS (os_afericao_medidor), gravada também no histórico da OS.
''' </summary>
Public Class frmAfericaoMedidor

    Private os_id As Long
    Private os_id_sub As Integer
    ''' <summary>
    ''' Read on load from the order and stored with the measurement and in the history.
    ''' </summary>
    Private id_uc As Integer

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        InitializeComponent()
        os_id = pProtocolo
        os_id_sub = pSubProtocolo
    End Sub

    Private Sub frmAfericaoMedidor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProtocolo.Text = os_id & "-" & os_id_sub
        ' Val with & "" gives 0 when the order has no unit, and the meter lookup then searches for
        ' unit 0.
        id_uc = Val(classPrincipal.GetValorCampoTabela("`id_uc`", "`os`", "`id` = " & os_id & " AND `id_sub` = " & os_id_sub, 0, False) & "")
        ' O medidor proposto é o instalado na UC da OS.
        txtMedidor.Text = classPrincipal.GetValorCampoTabela("`numero_medidor`", "`uc`", "`id` = " & id_uc, "", False) & ""
        ' A stored measurement replaces the proposed meter and fills the rest of the form.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT * FROM `os_afericao_medidor` WHERE `protocolo` = ? AND `sub_protocolo` = ?", os_id, os_id_sub)
        If Not rs.EOF Then
            dtpData.Value = rs.Fields("data_afericao").Value
            txtMedidor.Text = rs.Fields("numero_medidor").Value.ToString
            txtLeitura.Text = rs.Fields("leitura").Value.ToString
            txtErro.Text = rs.Fields("erro_percentual").Value.ToString
            ' Text is set rather than an index, so a stored result shows even if the list lacks
            ' it.
            cmbResultado.Text = rs.Fields("resultado").Value.ToString
            txtObservacao.Text = rs.Fields("observacao").Value.ToString
        End If
    End Sub

    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        Dim strMensagem As String = classPrincipal.TestarCampos(txtMedidor, txtLeitura, txtErro, cmbResultado)
        If strMensagem.Length > 0 Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If
        ' Saving deletes and inserts again, which keeps one row per order. The user and timestamp
        ' then always reflect the last save.
        classMySQL.ExecutarParametros("DELETE FROM `os_afericao_medidor` WHERE `protocolo` = ? AND `sub_protocolo` = ?", os_id, os_id_sub)
        ' The comma becomes a dot because Val only reads a dot as the decimal separator. Example:
        ' "0,8" becomes 0.8, while Val("0,8") would stop at 0.
        classMySQL.ExecutarParametros("INSERT INTO `os_afericao_medidor` (`protocolo`, `sub_protocolo`, `id_uc`, `numero_medidor`, `data_afericao`, `leitura`, `erro_percentual`, `resultado`, `observacao`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, NOW())",
                                      os_id, os_id_sub, id_uc, txtMedidor.Text.Trim, dtpData.Value, Val(txtLeitura.Text.Replace(",", ".")), Val(txtErro.Text.Replace(",", ".")), cmbResultado.Text, txtObservacao.Text, classPrincipal.usuario.id)
        ' Unlike the vehicle forms, the history line also carries the unit id.
        classPrincipal.GravarHistoricoOs("AFERIÇÃO DO MEDIDOR " & txtMedidor.Text.Trim & ": ERRO " & txtErro.Text & "% - " & cmbResultado.Text, id_uc, 0, 0, os_id, os_id_sub)
        MsgBox("Aferição gravada.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
        Me.Close()
    End Sub

    Private Sub txtNumero_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLeitura.KeyPress, txtErro.KeyPress
        ' One handler serves both boxes. The last argument is True only when the key comes from
        ' txtErro.
        classPrincipal.SomenteDouble(e.KeyChar, sender, sender Is txtErro)
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
