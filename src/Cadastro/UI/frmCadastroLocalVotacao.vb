Namespace Global.Cadastro.UI

    ''' <summary>
    ''' Cadastro do local de votação de cada consumidor da cooperativa (eleicao_local). Aberto com um
    ''' consumidor (pIdConsumidor), cadastra o local dele; com pId, abre aquele registro; com 0 e 0,
    ''' lista todos.
    ''' </summary>
    Public Class frmCadastroLocalVotacao

        ''' <summary>
        ''' A value above zero ties the form to one consumer. The list shows only that consumer's
        ''' rows, the consumer fields are locked, Novo keeps them, and Salvar closes the form. id is
        ''' the record opened at load, with 0 for none.
        ''' </summary>
        Private idConsumidor As Integer = 0
        Private id As Integer = 0

        Public Sub New(ByVal pIdConsumidor As Integer, ByVal pId As Integer)
            InitializeComponent()

            idConsumidor = pIdConsumidor
            id = pId
        End Sub

#Region "Métodos"

        Private Sub CarregarLista()
            Dim rs As ADODB.Recordset
            Dim itm As ListViewItem

            ' The same value binds both placeholders. With 0 the first test is true and every row
            ' is listed; with 15 only consumer 15's rows match. The LEFT JOIN keeps a row even
            ' when no consumer has that id, and its name then shows empty.
            rs = Modulos.classMySQL.ExecutarParametros("SELECT `eleicao_local`.`id`, `eleicao_local`.`id_consumidor`, `consumidor`.`nome`, `eleicao_local`.`local` " &
                                                       "FROM `eleicao_local` LEFT JOIN `consumidor` ON `consumidor`.`id` = `eleicao_local`.`id_consumidor` " &
                                                       "WHERE ? = 0 OR `eleicao_local`.`id_consumidor` = ? ORDER BY `consumidor`.`nome`", idConsumidor, idConsumidor)
            lvLocais.Items.Clear()
            Do While Not rs.EOF
                itm = lvLocais.Items.Add(rs.Fields("id").Value.ToString)
                itm.SubItems.Add(rs.Fields("id_consumidor").Value.ToString)
                itm.SubItems.Add(rs.Fields("nome").Value.ToString)
                itm.SubItems.Add(rs.Fields("local").Value.ToString)
                rs.MoveNext()
            Loop
            Modulos.classPrincipal.ZebrarListView(lvLocais)
        End Sub

        ''' <summary>
        ''' Public because the consumer search calls it by name on this form. It is also used by
        ''' Load, by LocalizarRegistro and by Enter in the id box, and it fills the id and the name
        ''' read from consumidor.
        ''' </summary>
        Public Sub LocalizarConsumidor(ByVal pIdConsumidor As Integer, Optional ByVal pParametroRetorno As Object = Nothing)
            txtIdConsumidor.Text = pIdConsumidor
            txtNomeConsumidor.Text = Modulos.classPrincipal.GetValorCampoTabela("nome", "consumidor", "`id` = " & pIdConsumidor, "", True, "").ToString
        End Sub

        ''' <summary>
        ''' Fills code, consumer and place from the table. An id that is not found leaves the fields
        ''' as they were.
        ''' </summary>
        Private Sub LocalizarRegistro(ByVal pId As Integer)
            Dim rs As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT `id`, `id_consumidor`, `local` FROM `eleicao_local` WHERE `id` = ?", pId)

            If Not rs.EOF Then
                txtCodigo.Text = rs.Fields("id").Value.ToString
                LocalizarConsumidor(rs.Fields("id_consumidor").Value)
                txtLocal.Text = rs.Fields("local").Value.ToString
            End If
        End Sub

        ''' <summary>
        ''' Clears the code, so the next save inserts. The consumer fields are cleared only when the
        ''' form is not tied to a consumer.
        ''' </summary>
        Private Sub Novo()
            txtCodigo.Clear()
            txtLocal.Clear()
            If idConsumidor = 0 Then
                txtIdConsumidor.Clear()
                txtNomeConsumidor.Clear()
            End If
        End Sub

        ''' <summary>
        ''' Consumer id, name and place must all be filled. An empty code inserts, any other value
        ''' updates that record, and both record the current user and time.
        ''' </summary>
        Private Sub Salvar()
            Dim strMsg As String = Modulos.classPrincipal.TestarCampos(txtIdConsumidor, txtNomeConsumidor, txtLocal)

            If strMsg.Length > 0 Then
                MsgBox(strMsg, MsgBoxStyle.Exclamation, "Informação requerida")
                Exit Sub
            End If

            If txtCodigo.Text = "" Then
                Modulos.classMySQL.ExecutarParametros("INSERT INTO `eleicao_local` (`id_consumidor`, `local`, `id_usuario`, `data_hora_usuario`) VALUES (?, ?, ?, NOW())",
                                                      CInt(txtIdConsumidor.Text), txtLocal.Text, Modulos.classPrincipal.usuario.id)
                ' Showing the new id makes a repeated save update this record instead of adding
                ' another.
                txtCodigo.Text = Modulos.classPrincipal.GetLastInsertID("eleicao_local")
            Else
                Modulos.classMySQL.ExecutarParametros("UPDATE `eleicao_local` SET `id_consumidor` = ?, `local` = ?, `id_usuario` = ?, `data_hora_usuario` = NOW() WHERE `id` = ?",
                                                      CInt(txtIdConsumidor.Text), txtLocal.Text, Modulos.classPrincipal.usuario.id, CInt(txtCodigo.Text))
            End If
            CarregarLista()
            ' Aberto para um consumidor, o cadastro termina com o local dele gravado
            If idConsumidor > 0 Then Me.Close()
        End Sub

        ''' <summary>
        ''' Does nothing without a loaded record. After the delete, Novo clears the code so the next
        ''' save inserts.
        ''' </summary>
        Private Sub Excluir()
            If txtCodigo.Text = "" Then Exit Sub
            If MsgBox("Deseja excluir o local de votação de " & txtNomeConsumidor.Text & "?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.No Then Exit Sub

            Modulos.classMySQL.ExecutarParametros("DELETE FROM `eleicao_local` WHERE `id` = ?", CInt(txtCodigo.Text))
            Novo()
            CarregarLista()
        End Sub

#End Region

#Region "Eventos"

        ''' <summary>
        ''' The bound consumer is shown and locked first. The record given at open is then loaded,
        ''' which also shows its consumer, and the list comes last.
        ''' </summary>
        Private Sub frmCadastroLocalVotacao_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
            If idConsumidor > 0 Then
                LocalizarConsumidor(idConsumidor)
                txtIdConsumidor.Enabled = False
                btPesqConsumidor.Enabled = False
            End If
            If id > 0 Then LocalizarRegistro(id)
            CarregarLista()
        End Sub

        Private Sub lvLocais_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lvLocais.SelectedIndexChanged
            ' Each click reads the record again from the table, using the id in the first column.
            If lvLocais.SelectedItems.Count > 0 Then LocalizarRegistro(CInt(lvLocais.SelectedItems(0).Text))
        End Sub

        Private Sub txtIdConsumidor_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtIdConsumidor.KeyDown
            ' Enter looks up the typed id, and SuppressKeyPress keeps the key from reaching the
            ' box. Keys typed into the box pass through SomenteInteger.
            If e.KeyCode = Keys.Enter And txtIdConsumidor.Text <> "" Then
                e.SuppressKeyPress = True
                LocalizarConsumidor(CInt(txtIdConsumidor.Text))
            End If
            ' F3 opens the same consumer search as the button.
            If e.KeyCode = Keys.F3 Then
                e.SuppressKeyPress = True
                btPesqConsumidor.PerformClick()
            End If
        End Sub

        Private Sub txtIdConsumidor_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtIdConsumidor.KeyPress
            Modulos.classPrincipal.SomenteInteger(e.KeyChar, sender)
        End Sub

        Private Sub btPesqConsumidor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btPesqConsumidor.Click
            ' The search gets this form and the method name, and returns the chosen consumer
            ' through LocalizarConsumidor.
            Cadastro.UI.modPesquisaSimples.PesquisarConsumidor(Me, "LocalizarConsumidor", "`consumidor`", "", Nothing)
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
