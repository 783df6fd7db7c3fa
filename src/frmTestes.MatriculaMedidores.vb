' Button handlers that print a Group B invoice, or open one of two other forms, each with fixed
' arguments. The printing path depends on a shared flag and the company id.
Imports MelreLia.clsBuscar, ADODB, MelreLia.clsRecordset, Funcoes

Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Only "S" selects the fatwin printers. Any other value falls through to modImpressaoFatD,
        ' which takes the period as "201206" rather than "10/2013".
        If Utilizar_fatwin = "S" Then
            ' Company 204 gets GeraFaturaGrupoB_Pritavex and passes -1 where the other fatwin call
            ' passes 0.
            If Modulos.classPrincipal.intIdEmpresa = 204 Then
                GeraFaturaGrupoB_Pritavex(1, 1745, "10/2013", Me, -1, "")
            Else

                Call modImpressaoFatwin.ImprimirFaturaGrupoB(1, 1745, "10/2013", Me, 0, "")
            End If
        Else
            Call modImpressaoFatD.ImprimirFaturaGrupoB(0, 20, "201206", Me)
        End If

    End Sub


    Private Sub btnArrumaMatricula_Click(sender As Object, e As EventArgs) Handles btnArrumaMatricula.Click
        Dim frm As New frmConsumidorDePara
        ' Show(Me) opens the form modeless, with this form as its owner.
        frm.Show(Me)
    End Sub

    Private Sub btnMedidoresUnidadesConsumidoras_Click(sender As Object, e As EventArgs) Handles btnMedidoresUnidadesConsumidoras.Click
        ' The constructor arguments are fixed literals.
        Dim frm As New frmMedidorDivergente(20130815163134, 2, 4201, 0, 0)
        frm.Show(Me)
    End Sub

End Class
