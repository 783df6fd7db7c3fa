Imports Modulos

''' <summary>
''' Cadastros > Transferência de logradouro: passa as unidades consumidoras de um logradouro
''' (logra_rua) para outro, no endereço da unidade e no de entrega.
''' </summary>
Public Class frmFerramentasTransferenciaEndereco

    ''' <summary>A descrição do logradouro de código pCodigo, ou "" se ele não existe.</summary>
    Private Function DescricaoLogradouro(ByVal pCodigo As String) As String
        ' A non-numeric code yields "". btTransferir reads an empty label as an invalid code.
        If Not IsNumeric(pCodigo) Then Return ""
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `descricao` FROM `logra_rua` WHERE `id` = ?", CInt(pCodigo))
        ' An id that does not exist also yields "".
        Return If(rst.EOF, "", rst.Fields("descricao").Value.ToString)
    End Function

    Private Sub txtCodigoOrigem_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoOrigem.TextChanged
        ' The label is refreshed on every keystroke. btTransferir treats a non-empty label as
        ' proof that the code is valid.
        lblDescricaoOrigem.Text = DescricaoLogradouro(txtCodigoOrigem.Text)
    End Sub

    Private Sub txtCodigoDestino_TextChanged(sender As Object, e As EventArgs) Handles txtCodigoDestino.TextChanged
        lblDescricaoDestino.Text = DescricaoLogradouro(txtCodigoDestino.Text)
    End Sub

    Private Sub btTransferir_Click(sender As Object, e As EventArgs) Handles btTransferir.Click
        Dim intUnidades As Integer
        ' An empty label means the code was non-numeric or unknown, or that the street's
        ' description is itself empty.
        If lblDescricaoOrigem.Text = "" Then
            MsgBox("Informe o código do logradouro de origem!", MsgBoxStyle.Exclamation)
            txtCodigoOrigem.Focus()
            Exit Sub
        End If
        If lblDescricaoDestino.Text = "" Then
            MsgBox("Informe o código do logradouro de destino!", MsgBoxStyle.Exclamation)
            txtCodigoDestino.Focus()
            Exit Sub
        End If
        ' Both codes passed IsNumeric to get a label, so they are compared as numbers, and "01"
        ' and "1" count as the same street.
        If CInt(txtCodigoOrigem.Text) = CInt(txtCodigoDestino.Text) Then
            MsgBox("O logradouro de destino deve ser outro!", MsgBoxStyle.Exclamation)
            txtCodigoDestino.Focus()
            Exit Sub
        End If
        If MsgBox("Transferir as unidades consumidoras de """ & lblDescricaoOrigem.Text & """ para """ & lblDescricaoDestino.Text & """?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        ' The count is taken before the updates change it. Each unit is counted once, even when
        ' both its address and its delivery address are on the origin street.
        intUnidades = CInt(classMySQL.ExecutarParametros("SELECT COUNT(*) FROM `uc` WHERE `id_endereco` = ? OR `id_endereco_entrega` = ?", CInt(txtCodigoOrigem.Text), CInt(txtCodigoOrigem.Text)).Fields(0).Value)
        ' The street id and its description text are changed together, keeping the stored address
        ' name consistent with the id. The delivery address gets the same treatment in a separate
        ' UPDATE.
        classMySQL.ExecutarParametros("UPDATE `uc` SET `id_endereco` = ?, `endereco` = ? WHERE `id_endereco` = ?", CInt(txtCodigoDestino.Text), lblDescricaoDestino.Text, CInt(txtCodigoOrigem.Text))
        classMySQL.ExecutarParametros("UPDATE `uc` SET `id_endereco_entrega` = ?, `endereco_entrega` = ? WHERE `id_endereco_entrega` = ?", CInt(txtCodigoDestino.Text), lblDescricaoDestino.Text, CInt(txtCodigoOrigem.Text))
        ' The figure shown is the number of units counted before the updates ran, not the number
        ' of rows changed.
        MsgBox(intUnidades & " unidade(s) consumidora(s) transferida(s).", MsgBoxStyle.Information)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
