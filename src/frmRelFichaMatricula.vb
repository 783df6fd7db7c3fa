' Form for printing a registration sheet for one consumer or claimant, chosen with the radio
' buttons. A code typed with Enter, or picked through the search that receives the name of
' LocalizarConsumidorReclamante, is looked up in the table that matches the selected radio button,
' and the padded code and name are filled in. Printing reads the copy count and proposal flag from
' configuration and calls the shared print routine once per copy. Changing the person type clears
' the group, so a code is never kept against the other table.
Imports System.Drawing.Printing
Imports Apoio.UI
Imports Cadastro.UI
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports ADODB
Imports GemBox.Spreadsheet
Imports Relatorio.UI

Public Class frmRelFichaMatricula

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        ' Copy count comes from configuration and falls back to 1 when the setting is absent.
        Dim mQuant As Integer = GetConfig("cooperativa.fichamatricula.quantidadevias", 1, "", "")
        Dim mProposta As Boolean = GetConfig("cooperativa.fichamatricula.proposta", False, "", "")
        If txtCodigo.Text = "" Then
            MsgBox("Por favor, selecione um consumidor ou reclamante antes de imprimir a ficha!", MsgBoxStyle.Exclamation)
            txtCodigo.Select()
            txtCodigo.SelectAll()
        Else
            Dim mAguarde As New frmAguarde("Aguarde! Imprimindo ficha de matrícula...")
            mAguarde.Show(Me)
            ' Counts down, so with 3 copies the print routine receives copy indexes 3, 2 and 1 in
            ' that order. A count of 0 or less prints nothing.
            For i As Integer = mQuant To 1 Step -1
                modImpressao.ImprimirFichaMatricula(Me, CInt(txtCodigo.Text), rbReclamante.Checked, i, False, mProposta)
            Next
            mAguarde.Close()
        End If
    End Sub

    Private Sub btLimpar_Click(sender As Object, e As EventArgs) Handles btLimpar.Click
        LimparForm(GroupBox1)
        txtCodigo.Select()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        If rbConsumidor.Checked Then
            ' Consumer searches are limited to rows with matricula greater than zero. Claimant
            ' searches have no filter.
            PesquisarConsumidor(Me, "LocalizarConsumidorReclamante", "`consumidor`", "matricula>0", True)
        Else
            PesquisarConsumidor(Me, "LocalizarConsumidorReclamante", "`reclamante`", "", True)
        End If
    End Sub

    Private Sub frmRelFichaMatricula_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Owner.BringToFront()
        Me.Dispose()
    End Sub

    Public Sub LocalizarConsumidorReclamante(pId As Integer, pNada As Boolean)
        Dim mSQL As String = ""
        Dim mRst As New Recordset

        mSQL = "SELECT `nome` "
        ' The table is taken from the radio button at lookup time, so the same id can resolve to
        ' different people.
        If rbConsumidor.Checked Then
            mSQL += "FROM `consumidor` "
        Else
            mSQL += "FROM `reclamante` "
        End If
        mSQL += "WHERE `id` = " & pId & " "

        If Consultar(mSQL, mRst, True, True) Then
            ' When no row matches, the code and name are cleared.
            If mRst.RecordCount > 0 Then
                ' The code is shown padded to five digits, so id 42 appears as 00042.
                txtCodigo.Text = Format(pId, "00000")
                txtNome.Text = mRst.Fields("nome").Value.ToString
            Else
                txtCodigo.Clear()
                txtNome.Clear()
            End If

            mRst.Close()
        End If

        txtCodigo.Select()
        txtCodigo.SelectAll()
    End Sub

    Private Sub rbConsumidor_CheckedChanged(sender As Object, e As EventArgs) Handles rbConsumidor.CheckedChanged
        ' Clearing here keeps a code found in one table from being printed as the other type.
        LimparForm(GroupBox1)
    End Sub

    Private Sub rbReclamante_CheckedChanged(sender As Object, e As EventArgs) Handles rbReclamante.CheckedChanged
        LimparForm(GroupBox1)
    End Sub

    Private Sub txtCodigo_GotFocus(sender As Object, e As EventArgs) Handles txtCodigo.GotFocus
        sender.SelectAll()
    End Sub

    Private Sub txtCodigo_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigo.KeyDown
        If e.KeyCode = Keys.Return Then
            ' Suppressing the key keeps Enter from reaching the text box. The typed code then
            ' triggers the lookup.
            e.SuppressKeyPress = True
            If txtCodigo.Text = "" Then
                txtNome.Clear()
            Else
                LocalizarConsumidorReclamante(CInt(txtCodigo.Text), True)
            End If
        End If

        If e.KeyCode = Keys.F3 Then
            e.SuppressKeyPress = True
            btPesquisar.PerformClick()
        End If
    End Sub

    Private Sub txtCodigo_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigo.KeyPress
        SomenteInteger(e.KeyChar, sender, False)
    End Sub

    Private Sub txtCodigo_LostFocus(sender As Object, e As EventArgs) Handles txtCodigo.LostFocus
        ' An emptied code also clears the name, so a name is never left without a code.
        If sender.Text = "" Then
            txtNome.Clear()
        End If
    End Sub
End Class
