Imports Modulos

''' <summary>
''' Requisição de material de uma ordem de serviço (pela sequência da OS): lista, inclui e exclui os
''' itens requisitados (os_requisicao_material).
''' </summary>
Public Class frmRequisicaoMaterial

    ''' <summary>
    ''' The order sequence passed to the constructor. Every list, insert and delete in this form
    ''' runs against this one order.
    ''' </summary>
    Private sequencia_os As Double

    Public Sub New(ByVal pSequencia As Double)
        InitializeComponent()
        ' Set before Load runs, so Load and the buttons always see the order's sequence.
        sequencia_os = pSequencia
    End Sub

    Private Sub frmRequisicaoMaterial_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSequencia.Text = sequencia_os
        CarregarItens()
    End Sub

    Private Sub CarregarItens()
        ' Rebinds the grid to a new query on each call. The `Código` alias is how the delete
        ' button finds a row's id, so renaming it breaks deletion.
        dtgItens.DataSource = classPrincipal.Convert_Record_Set_To_DataTable(classMySQL.ExecutarParametros(
            "SELECT `id` AS `Código`, `descricao` AS `Material`, `quantidade` AS `Qtde.`, `data_hora` AS `Data/Hora`, `nome_usuario` AS `Usuário` " &
            "FROM `os_requisicao_material` WHERE `sequencia_os` = ? ORDER BY `id`", sequencia_os))
    End Sub

    Private Sub btAdicionar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btAdicionar.Click
        ' A non-empty message means a required field is missing, and nothing is inserted.
        Dim strMensagem As String = classPrincipal.TestarCampos(txtDescricao, txtQuantidade)
        If strMensagem.Length > 0 Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
        ElseIf Val(txtQuantidade.Text.Replace(",", ".")) <= 0 Then
            MsgBox("A quantidade deve ser maior que zero!", MsgBoxStyle.Exclamation, "Informação requerida")
        Else
            ' The timestamp comes from the database's NOW(). The user id and name are copied into
            ' the row. The quantity is parsed the same way as in the check above.
            classMySQL.ExecutarParametros("INSERT INTO `os_requisicao_material` (`sequencia_os`, `descricao`, `quantidade`, `data_hora`, `id_usuario`, `nome_usuario`) VALUES (?, ?, ?, NOW(), ?, ?)",
                                          sequencia_os, txtDescricao.Text.Trim, Val(txtQuantidade.Text.Replace(",", ".")), classPrincipal.usuario.id, classPrincipal.usuario.nome)
            txtDescricao.Clear()
            txtQuantidade.Clear()
            ' Reloading after clearing the fields makes the new row, with its id and time, appear
            ' in the grid.
            CarregarItens()
        End If
    End Sub

    Private Sub btExcluir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btExcluir.Click
        ' With no row selected, the click does nothing.
        If dtgItens.CurrentRow Is Nothing Then Exit Sub
        If MsgBox("Deseja excluir o item selecionado?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' Deletes by id alone, taken from the current row's `Código` cell.
            classMySQL.ExecutarParametros("DELETE FROM `os_requisicao_material` WHERE `id` = ?", dtgItens.CurrentRow.Cells("Código").Value)
            CarregarItens()
        End If
    End Sub

    Private Sub txtQuantidade_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtQuantidade.KeyPress
        classPrincipal.SomenteDouble(e.KeyChar, sender, False)
    End Sub

    Private Sub btFechar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

End Class
