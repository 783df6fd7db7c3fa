Namespace Global.Apoio.UI

    ''' <summary>
    ''' Perfis de permissão de menus (permissao_menu): para cada perfil, os itens do menu principal
    ''' pMenu que ficam liberados (marcados). Cada item desmarcado grava uma linha em
    ''' permissao_menu_det com habilitado 0, que frmPrincipal.confMenus lê para esconder o item de
    ''' quem tem esse perfil (usuarios.perfil_menus).
    ''' </summary>
    Public Class frmCadastroPermissaoMenu
        Inherits Cadastro.UI.frmCadastroPadrao

        ''' <summary>
        ''' Mirrors the menu in a checked tree whose node keys are the menu item names, the same
        ''' names stored in permissao_menu_det.name. Mostrar unchecks the names recorded as denied
        ''' for the profile. Novo checks every node. AposSalvar deletes the profile's rows and
        ''' inserts one row per unchecked node. AposExcluir deletes the same rows, scoped to the
        ''' current system.
        ''' </summary>
        Friend tvwMenus As New TreeView With {.CheckBoxes = True, .Height = 260}

        Public Sub New(ByVal pMenu As MenuStrip)
            Configurar("Permissões de Menus", "", "permissao_menu", "id_permissao", "`descricao`")
            AdicionarCampo("descricao", "Perfil", True)
            AdicionarControle("Menus liberados", tvwMenus)
            CarregarItens(pMenu.Items, tvwMenus.Nodes)
        End Sub

        Private Sub CarregarItens(ByVal pItens As ToolStripItemCollection, ByVal pNos As TreeNodeCollection)
            For Each tsiItem As ToolStripItem In pItens
                ' Separators and unnamed items are skipped, because the name is the key saved in
                ' the database.
                If TypeOf tsiItem Is ToolStripSeparator Or tsiItem.Name = "" Then Continue For
                ' The mnemonic marker is dropped from the label, so "&Arquivo" shows as "Arquivo".
                Dim tnoItem As TreeNode = pNos.Add(tsiItem.Name, tsiItem.Text.Replace("&", ""))
                tnoItem.Checked = True
                ' Submenus become child nodes, to any depth.
                If TypeOf tsiItem Is ToolStripDropDownItem Then CarregarItens(CType(tsiItem, ToolStripDropDownItem).DropDownItems, tnoItem.Nodes)
            Next
        End Sub

        ''' <summary>Todos os nós da árvore, em qualquer nível.</summary>
        Private Function Nos(ByVal pNos As TreeNodeCollection) As List(Of TreeNode)
            ' Depth-first flattening: a parent comes before its children.
            Dim lstNos As New List(Of TreeNode)
            For Each tnoNo As TreeNode In pNos
                lstNos.Add(tnoNo)
                lstNos.AddRange(Nos(tnoNo.Nodes))
            Next
            Return lstNos
        End Function

        Protected Overrides Sub Mostrar(ByVal pLinha As DataGridViewRow)
            MyBase.Mostrar(pLinha)
            Dim rstNegados As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `name`, `habilitado` FROM `permissao_menu_det` WHERE `id_sistema` = ? AND `id_permissao` = ?", classPrincipal.intIdSistema, objChave)
            Dim lstNegados As New List(Of String)
            Do While Not rstNegados.EOF
                ' Only rows with habilitado 0 deny an item. Rows with any other value leave the
                ' node checked.
                If Val(rstNegados.Fields("habilitado").Value.ToString) = 0 Then lstNegados.Add(rstNegados.Fields("name").Value.ToString)
                rstNegados.MoveNext()
            Loop
            For Each tnoNo As TreeNode In Nos(tvwMenus.Nodes)
                ' A node with no row is checked, so a menu item that did not exist when the
                ' profile was saved shows as allowed.
                tnoNo.Checked = Not lstNegados.Contains(tnoNo.Name)
            Next
        End Sub

        Protected Overrides Sub Novo()
            MyBase.Novo()
            For Each tnoNo As TreeNode In Nos(tvwMenus.Nodes)
                tnoNo.Checked = True
            Next
        End Sub

        Protected Overrides Sub AposSalvar(ByVal pNovo As Boolean)
            ' Reuses the delete to clear the old set before writing the new one.
            AposExcluir(objChave)
            ' Each unchecked node is stored on its own, so an unchecked parent does not uncheck
            ' its checked children.
            For Each tnoNo As TreeNode In Nos(tvwMenus.Nodes).FindAll(Function(n) Not n.Checked)
                classMySQL.ExecutarParametros("INSERT INTO `permissao_menu_det` (`id_permissao`, `id_sistema`, `name`, `habilitado`) VALUES (?, ?, ?, 0)", objChave, classPrincipal.intIdSistema, tnoNo.Name)
            Next
        End Sub

        Protected Overrides Sub AposExcluir(ByVal pChave As Object)
            classMySQL.ExecutarParametros("DELETE FROM `permissao_menu_det` WHERE `id_sistema` = ? AND `id_permissao` = ?", classPrincipal.intIdSistema, pChave)
        End Sub

    End Class

End Namespace
