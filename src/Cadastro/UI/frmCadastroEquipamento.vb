Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Cadastro dos equipamentos (carga_equipamento) que o levantamento de carga lista: os padrões da
    ''' empresa entram em todo levantamento; os outros só no levantamento em que foram usados. Aberto
    ''' pelo levantamento de carga, devolve a ele o equipamento novo (InsereEquipamentoCadastrado).
    ''' </summary>
    Public Class frmCadastroEquipamento

#Region "Métodos"

        ''' <summary>
        ''' Rebuilds the list from carga_equipamento, sorted by description. The first column is the
        ''' id padded to five digits: id 42 shows as "00042". The selection handler copies that text
        ''' into txtCodigo, and Salvar and Excluir turn it back into a number with CInt.
        ''' </summary>
        Private Sub CarregarLista()
            Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT `id`, `descricao`, `potencia`, `empresa` FROM `carga_equipamento` ORDER BY `descricao`")
            Dim itm As ListViewItem

            lvEquipamentos.Items.Clear()
            Do While Not rs.EOF
                itm = lvEquipamentos.Items.Add(Format(rs.Fields("id").Value, "00000"))
                itm.SubItems.Add(rs.Fields("descricao").Value.ToString)
                itm.SubItems.Add(rs.Fields("potencia").Value.ToString)
                ' The flag is shown as "Sim" or "Não". The selection handler compares the text
                ' with "Sim" to set the check box again.
                itm.SubItems.Add(IIf(CBool(rs.Fields("empresa").Value), "Sim", "Não"))
                rs.MoveNext()
            Loop
            Modulos.classPrincipal.ZebrarListView(lvEquipamentos)
        End Sub

        ''' <summary>
        ''' An empty txtCodigo makes the next save an insert. The company flag starts checked unless
        ''' the owner is the load survey. Equipment created from there is therefore not a company
        ''' standard by default.
        ''' </summary>
        Private Sub Novo()
            txtCodigo.Clear()
            txtDescricao.Clear()
            txtPotencia.Clear()
            chkEmpresa.Checked = Not TypeOf Me.Owner Is MelreLia.frmLevantamentoCarga
            txtDescricao.Select()
        End Sub

        ''' <summary>
        ''' Description and power are required, and power must be numeric. An empty txtCodigo
        ''' inserts, any other value updates that id. The description is stored in upper case, and
        ''' power goes through SetDoubleMySql.
        ''' </summary>
        Private Sub Salvar()
            Dim strMsg As String = Modulos.classPrincipal.TestarCampos(txtDescricao, txtPotencia)

            If strMsg.Length > 0 Then
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If
            If Not IsNumeric(txtPotencia.Text) Then
                MsgBox("Informe a potência em watts!", MsgBoxStyle.Exclamation)
                txtPotencia.Select()
                Exit Sub
            End If

            If txtCodigo.Text = "" Then
                Modulos.classMySQL.ExecutarParametros("INSERT INTO `carga_equipamento` (`descricao`, `potencia`, `empresa`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, ?, NOW())",
                                                      txtDescricao.Text.ToUpper, Modulos.classPrincipal.SetDoubleMySql(txtPotencia.Text), IIf(chkEmpresa.Checked, 1, 0), Modulos.classPrincipal.usuario.id)
                ' Showing the new id makes a second click on Salvar update this row instead of
                ' inserting a copy.
                txtCodigo.Text = Format(Modulos.classPrincipal.GetLastInsertID("carga_equipamento"), "00000")
                ' O levantamento que abriu o cadastro passa a listar o equipamento novo
                If TypeOf Me.Owner Is MelreLia.frmLevantamentoCarga Then
                    ' CInt and ToString drop the padding, so "00042" reaches the survey as "42".
                    CType(Me.Owner, MelreLia.frmLevantamentoCarga).InsereEquipamentoCadastrado(CInt(txtCodigo.Text).ToString)
                End If
            Else
                Modulos.classMySQL.ExecutarParametros("UPDATE `carga_equipamento` SET `descricao` = ?, `potencia` = ?, `empresa` = ?, `id_usuario` = ?, `data_hora_usuario` = NOW() WHERE `id` = ?",
                                                      txtDescricao.Text.ToUpper, Modulos.classPrincipal.SetDoubleMySql(txtPotencia.Text), IIf(chkEmpresa.Checked, 1, 0), Modulos.classPrincipal.usuario.id, CInt(txtCodigo.Text))
            End If
            CarregarLista()
        End Sub

        ''' <summary>
        ''' Does nothing while no equipment is loaded. After the delete, Novo empties txtCodigo so a
        ''' later save cannot target the deleted id.
        ''' </summary>
        Private Sub Excluir()
            If txtCodigo.Text = "" Then Exit Sub
            If MsgBox("Deseja excluir o equipamento " & txtCodigo.Text & " - " & txtDescricao.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            Modulos.classMySQL.ExecutarParametros("DELETE FROM `carga_equipamento` WHERE `id` = ?", CInt(txtCodigo.Text))
            Novo()
            CarregarLista()
        End Sub

#End Region

#Region "Eventos"

        ''' <summary>
        ''' The list is filled first, then Novo sets the company default, which depends on Me.Owner.
        ''' </summary>
        Private Sub frmCadastroEquipamento_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            CarregarLista()
            Novo()
        End Sub

        Private Sub lvEquipamentos_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvEquipamentos.SelectedIndexChanged
            ' The event also fires when the selection is cleared. With no selected item there is
            ' nothing to copy.
            If lvEquipamentos.SelectedItems.Count = 0 Then Exit Sub
            txtCodigo.Text = lvEquipamentos.SelectedItems(0).Text
            txtDescricao.Text = lvEquipamentos.SelectedItems(0).SubItems(1).Text
            txtPotencia.Text = lvEquipamentos.SelectedItems(0).SubItems(2).Text
            chkEmpresa.Checked = lvEquipamentos.SelectedItems(0).SubItems(3).Text = "Sim"
        End Sub

        Private Sub txtPotencia_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtPotencia.KeyPress
            ' Each key goes through SomenteDouble before it reaches the box.
            Modulos.classPrincipal.SomenteDouble(e.KeyChar, sender)
        End Sub

        Private Sub btNovo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btNovo.Click
            Novo()
        End Sub

        Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btSalvar.Click
            Salvar()
        End Sub

        Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btExcluir.Click
            Excluir()
        End Sub

        Private Sub btFechar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btFechar.Click
            Me.Close()
        End Sub

#End Region

    End Class

End Namespace
