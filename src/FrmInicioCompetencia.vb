Imports Modulos.classMySQL

''' <summary>
''' Abre uma competência de DRP/DRC (fechamento_competencia com fechado 0). Aberta pelas telas de
''' cadastro e de cálculo quando não há competência em aberto; competenciaOK avisa a tela que a
''' abriu para que recarregue.
''' </summary>
Public Class FrmInicioCompetencia

    Private Sub FrmInicioCompetencia_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtMesAno.Text = Format(Date.Now, "MMyyyy")
    End Sub

    Private Sub btAbrir_Click(sender As Object, e As EventArgs) Handles btAbrir.Click
        Dim mes As Integer = Val(Mid(txtMesAno.Text, 1, 2))
        Dim ano As Integer = Val(Mid(txtMesAno.Text, 3, 4))
        If Not txtMesAno.MaskCompleted OrElse mes < 1 OrElse mes > 12 OrElse ano < 1900 Then
            MsgBox("Informe uma competência válida (mês/ano).", vbExclamation + vbOKOnly, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If
        Try
            ExecutarParametros("Insert Into fechamento_competencia (fechado, ano_mes, mes, ano, abertura) Values (0, ?, ?, ?, CURDATE())", ano * 100 + mes, Format(mes, "00"), ano)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        competenciaOK = True
        Me.Close()
    End Sub

    Private Sub btCancelar_Click(sender As Object, e As EventArgs) Handles btCancelar.Click
        Me.Close()
    End Sub

End Class
