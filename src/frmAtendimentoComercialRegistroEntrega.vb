''' <summary>
''' Registro da entrega de um documento ou carta a uma unidade consumidora: quem recebeu e quando;
''' lista as entregas já registradas para a unidade.
''' </summary>
Public Class frmAtendimentoComercialRegistroEntrega

    ''' <summary>
    ''' Stays 0 until a unit is found, and btSalvar refuses to save while it is 0, so a delivery is
    ''' always tied to a loaded unit.
    ''' </summary>
    Private idUc As Integer = 0

    ''' <summary>Carrega a unidade e as suas entregas (também o retorno da pesquisa de unidades).</summary>
    Public Sub LocalizarUC(ByVal pIdUc As Object)
        ' Val of pIdUc & "" turns Nothing or blank input into 0 and reads leading digits only, so
        ' "12a" looks up unit 12.
        Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT `nome`, CONCAT_WS(', ', `endereco`, `numero`, `bairro`, `cidade`) AS `endereco` FROM `uc` WHERE `id` = ?", Val(pIdUc & ""))
        ' Resetting before the EOF check means a failed lookup leaves no earlier unit loaded and
        ' blocks saving.
        idUc = 0
        txtNomeUc.Clear()
        txtEndereco.Clear()
        lvEntregas.Items.Clear()
        If rs.EOF Then
            MsgBox("Unidade consumidora não encontrada!", MsgBoxStyle.Exclamation)
            txtCodigoUc.SelectAll()
            Exit Sub
        End If
        idUc = Val(pIdUc & "")
        txtCodigoUc.Text = idUc
        txtNomeUc.Text = rs.Fields("nome").Value & ""
        txtEndereco.Text = rs.Fields("endereco").Value & ""
        ' Newest delivery date comes first; entries on the same date fall back to id, so the most
        ' recently inserted shows first.
        rs = Modulos.classMySQL.ExecutarParametros("SELECT `data_entrega`, `documento`, `recebedor`, `observacao` FROM `registro_entrega` WHERE `id_uc` = ? ORDER BY `data_entrega` DESC, `id` DESC", idUc)
        Do While Not rs.EOF
            lvEntregas.Items.Add(New ListViewItem(New String() {Format(rs.Fields("data_entrega").Value, "dd/MM/yyyy"), rs.Fields("documento").Value & "", rs.Fields("recebedor").Value & "", rs.Fields("observacao").Value & ""}))
            rs.MoveNext()
        Loop
        ' Striping runs once, after every row has been added.
        Modulos.classPrincipal.ZebrarListView(lvEntregas)
        txtDocumento.Select()
    End Sub

    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        If idUc = 0 Then
            MsgBox("Por favor, informe a unidade consumidora!", MsgBoxStyle.Exclamation)
            txtCodigoUc.Select()
            Exit Sub
        End If
        ' A non-empty return is shown as the message and stops the save.
        Dim strFalta As String = Modulos.classPrincipal.TestarCampos(txtDocumento, txtRecebedor)
        If strFalta <> "" Then
            MsgBox(strFalta, MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        ' Only the date part of the picker is stored, as yyyy-MM-dd text, while the audit time
        ' comes from the server's NOW().
        Modulos.classMySQL.ExecutarParametros("INSERT INTO `registro_entrega` (`id_uc`, `documento`, `recebedor`, `data_entrega`, `observacao`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, ?, ?, NOW())",
                                              idUc, Trim(txtDocumento.Text), Trim(txtRecebedor.Text), Format(dtpDataEntrega.Value, "yyyy-MM-dd"), txtObservacao.Text, Modulos.classPrincipal.usuario.id)
        txtDocumento.Clear()
        txtRecebedor.Clear()
        txtObservacao.Clear()
        ' Reloading the unit refreshes the list, so the new entry appears in its date position.
        LocalizarUC(idUc)
        MsgBox("Entrega registrada com sucesso!", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisarUc_Click(sender As Object, e As EventArgs) Handles btPesquisarUc.Click
        PesquisarUC(Me, "LocalizarUC")
    End Sub

    Private Sub txtCodigoUc_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoUc.KeyDown
        ' Enter on a blank box does nothing, and SuppressKeyPress keeps the key from reaching the
        ' KeyPress filter.
        If e.KeyCode = Keys.Enter And Trim(txtCodigoUc.Text) <> "" Then
            e.SuppressKeyPress = True
            LocalizarUC(txtCodigoUc.Text)
        ElseIf e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisarUc.PerformClick()
        End If
    End Sub

    Private Sub txtCodigoUc_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoUc.KeyPress
        Modulos.classPrincipal.SomenteInteger(e.KeyChar)
    End Sub

    Private Sub frmAtendimentoComercialRegistroEntrega_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' This fires while a child control has focus only if the form's KeyPreview is on.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
