' Form for choosing a member by registration number and printing that member's sheet. The number
' comes either from typing it and pressing Enter, or from the consumer search, which calls back
' LocalizarConsumidor. Both paths end in Localizar, which fills the name only for consumers
' flagged associado = 1.
Imports ADODB
Imports Apoio.UI
Imports Relatorio.UI.modImpressao
Imports Cadastro.UI
Imports Modulos

Public Class frmRelFichaSocio

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim frmAguarde As New frmAguarde
        frmAguarde.Show(Me)

        ' Prints with the trimmed text as typed, whether or not Localizar found a matching member.
        Relatorio.UI.modImpressao.ImprimirFichaSocio(Me, False, Me.txtMatricula.Text.Trim)

        frmAguarde.Close()
    End Sub

    Private Sub btLimpar_Click(sender As Object, e As EventArgs) Handles btLimpar.Click
        Me.txtMatricula.Text = ""
        Me.txtNome.Text = ""
    End Sub

    Private Sub Localizar(matricula As Double)
        Dim strSQL As String = "select nome from consumidor where matricula = " & matricula & " AND associado = 1"
        Dim RSConsumidor As New Recordset

        ' If the query itself fails, the name box keeps its previous value and no message appears.
        If classMySQL.Consultar(strSQL, RSConsumidor, True, True) Then
            If RSConsumidor.RecordCount > 0 Then
                Me.txtNome.Text = RSConsumidor.Fields("nome").Value
            Else
                MessageBox.Show("Matricula não encontrada ou desassociada!", "", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.txtNome.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Chamado pela pesquisa de consumidores com o código escolhido: traz a matrícula dele e a localiza.
    ''' </summary>
    Public Sub LocalizarConsumidor(pId As Integer, pNada As Boolean)
        Me.txtMatricula.Text = classPrincipal.GetValorCampoTabela("matricula", "consumidor", "id = " & pId, "", True, "").ToString
        ' The text converts implicitly to Double here; the call is skipped when the lookup
        ' returned empty.
        If Me.txtMatricula.Text <> "" Then Localizar(Me.txtMatricula.Text)
    End Sub

    Private Sub frmRelFichaSocio_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starts with the first ordering option selected.
        Me.cbOrdem.SelectedIndex = 0
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        ' The search finds the callback by the name "LocalizarConsumidor", so renaming that method
        ' breaks it.
        PesquisarConsumidor(Me, "LocalizarConsumidor", "consumidor", " `associado` = 1", True)
    End Sub

    Private Sub txtMatricula_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMatricula.KeyPress
        ' 13 is Enter; text that does not parse as a number is ignored without a message.
        If Asc(e.KeyChar) = 13 Then
            If Me.txtMatricula.Text.Trim.Length > 0 Then
                Dim valorMatricula As Double
                If Double.TryParse(Me.txtMatricula.Text.Trim, valorMatricula) Then
                    Localizar(valorMatricula)
                End If
            End If
        End If
    End Sub
End Class
