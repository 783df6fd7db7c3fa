Namespace Global.Medicao.UI

    ''' <summary>
    ''' Relaciona as unidades consumidoras aos ramais pelo arquivo exportado do SGD: texto separado
    ''' por ";" com o cabeçalho id_uc;id_ramal e um par a linha. Cada par grava uc.id_ramal, com a
    ''' auditoria da unidade; pares de unidade ou ramal que não existem são listados sem gravar. A
    ''' lista mostra as unidades e seus ramais.
    ''' </summary>
    Public Class frmRelacionamentoSGD
        Inherits Cadastro.UI.frmCadastroPadrao

        Friend txtArquivo As New TextBox
        Friend WithEvents btProcurar As New Button With {.Text = "Procurar..."}
        Friend WithEvents btRelacionar As New Button With {.Text = "Relacionar"}

        Public Sub New()
            ' No database is given, so uc is queried unqualified, while ramal is qualified with
            ' the medição database below.
            Configurar("Relacionamento Ramal x Unidade Consumidora pelo SGD", "", "uc", "id", "`nome`")
            AdicionarControle("Arquivo", txtArquivo)
            AdicionarControle("", btProcurar)
            AdicionarControle("", btRelacionar)
            ' Name and ramal are shown read-only, so this form changes relations only through the
            ' file.
            For Each strColuna As String In {"nome", "id_ramal"}
                CType(AdicionarCampo(strColuna, strColuna).Controle, TextBox).ReadOnly = True
            Next
            ModoRelatorio("")
        End Sub

        Private Sub btProcurar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btProcurar.Click
            ' Reuses the import form's shared file dialog.
            frmImportaRamalSGD.ProcurarArquivo(Me, txtArquivo)
        End Sub

        Private Sub btRelacionar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btRelacionar.Click
            ' Both counters sit outside the Try so the error message can report progress. No
            ' transaction is opened here, so units updated before an error keep their new ramal.
            Dim intRelacionadas As Integer = 0
            Dim strRecusadas As String = ""
            Try
                If Not IO.File.Exists(txtArquivo.Text.Trim) Then Throw New Exception("Informe um arquivo que exista.")
                ' The header may name only id_uc and id_ramal, in any order and case. A header
                ' with id_uc alone passes LerArquivoSGD, but reading "id_ramal" then throws into
                ' the Catch.
                For Each dicLinha As Dictionary(Of String, String) In frmImportaRamalSGD.LerArquivoSGD(txtArquivo.Text.Trim, {"id_uc", "id_ramal"})
                    Dim strUc As String = dicLinha("id_uc")
                    Dim strRamal As String = dicLinha("id_ramal")
                    ' Or, not OrElse, so both lookups always run. A line whose UC exists but whose
                    ' ramal does not is listed and skipped, without auditing or counting.
                    If classMySQL.ExecutarParametros("SELECT 1 FROM `uc` WHERE `id` = ?", strUc).EOF Or classMySQL.ExecutarParametros("SELECT 1 FROM `" & classPrincipal.strBD_Medicao & "`.`ramal` WHERE `id` = ?", strRamal).EOF Then
                        strRecusadas &= vbNewLine & "UC " & strUc & " / ramal " & strRamal
                        Continue For
                    End If
                    ' The "O" audit must come before the UPDATE to capture the old row; "U"
                    ' follows it. The same UC appearing twice is updated and counted twice, and
                    ' its last line wins.
                    classPrincipal.SalvarAuditoria("uc", strUc, "O", 0, 0, "")
                    classMySQL.ExecutarParametros("UPDATE `uc` SET `id_ramal` = ? WHERE `id` = ?", strRamal, strUc)
                    classPrincipal.SalvarAuditoria("uc", strUc, "U", 0, 0, "")
                    intRelacionadas += 1
                Next
                MessageBox.Show(intRelacionadas & " unidades relacionadas." & IIf(strRecusadas = "", "", vbNewLine & "Unidade ou ramal não cadastrado:" & strRecusadas), classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Catch ex As Exception
                classPrincipal.GravaErro("Erro ao relacionar os ramais do SGD: " & ex.Message, "")
                MessageBox.Show("Erro ao relacionar (" & intRelacionadas & " unidades relacionadas antes dele): " & ex.Message, classPrincipal.strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            ' The list is reloaded even after an error, so it shows any partial updates.
            Listar()
        End Sub

    End Class

End Namespace
