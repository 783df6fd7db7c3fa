' Prints a report of the banco table. The user picks a sort column and direction, and the print
' handler queries MySQL through a shared helper. It then binds the recordset to a Crystal Reports
' file and opens it in a viewer owned by this form.
Imports CrystalDecisions.CrystalReports.Engine

Public Class frmRelatorioBanco

    Private Sub btnFechar_Click(sender As Object, e As EventArgs)
        Me.Close()
        Me.DestroyHandle()
    End Sub

    Private Sub frmRelatorioBanco_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Assumes the form was shown with an owner, which is raised again when this window closes.
        Me.Owner.BringToFront()
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Shortcuts reuse the buttons' Click handlers through PerformClick, and SuppressKeyPress stops
    ''' the key from reaching the focused control.
    ''' </summary>
    Private Sub TratamentoTeclasDeAtalho(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        If e.Control Then

            Select Case e.KeyCode

                Case Keys.P
                    e.SuppressKeyPress = True
                    btImprimir.PerformClick()

            End Select
        Else
            Select Case e.KeyCode

                Case Keys.Escape
                    e.SuppressKeyPress = True
                    btFechar.PerformClick()

            End Select

        End If

    End Sub

    Private Sub frmRelatorioBanco_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Index 0 in both lists makes the default query sort by id ascending.
        cbxOrdem.SelectedIndex = 0
        cbxClassificacao.SelectedIndex = 0
    End Sub

    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        Dim cr As New ReportDocument
        Dim strSql As String = ""
        Dim rsConsulta As New ADODB.Recordset
        Dim strOrdem As String = ""
        Dim strOrderBy As String = ""

        ' The form stays disabled behind the wait dialog until each exit path below re-enables it.
        Me.Enabled = False
        Dim fAguarde As New Apoio.UI.frmAguarde
        fAguarde.Show(Me)

        ' Index 0 sorts by id, 1 by descricao, and any other index by codigo_febraban; e.g.
        ' indices 1 and 1 give "SELECT * FROM banco ORDER BY descricao DESC".
        If cbxOrdem.SelectedIndex = 0 Then
            strOrderBy = " ORDER BY id "
        ElseIf cbxOrdem.SelectedIndex = 1 Then
            strOrderBy = " ORDER BY descricao "
        Else
            strOrderBy = " ORDER BY codigo_febraban "
        End If

        If cbxClassificacao.SelectedIndex = 0 Then
            strOrdem = " ASC "
        Else
            strOrdem = " DESC "
        End If

        strSql = "SELECT * "
        strSql += "FROM banco "
        strSql = strSql & strOrderBy & strOrdem

        If Modulos.classMySQL.Consultar(strSql, rsConsulta, True, True) Then
            If rsConsulta.RecordCount > 0 Then

                Try
                    cr.Load(My.Application.Info.DirectoryPath & "\rel\banco.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `banco.rpt`!", MsgBoxStyle.Critical)
                    cr.Dispose()
                    rsConsulta.Close()
                    Me.Enabled = True
                    fAguarde.Close()
                    ' The cleanup is repeated here because Exit Sub skips the shared cleanup at
                    ' the end.
                    Exit Sub
                End Try

                cr.SetDataSource(rsConsulta)
                cr.Subreports.Item("cab_retrato.rpt").SetDataSource(Modulos.classPrincipal.GetCabecalhoRelatorio("Relatório de Bancos", "", ""))

                Dim fImprimir As New Apoio.UI.frmRelatorio
                fImprimir.Text = "Relatório de Bancos"
                ' On success the ReportDocument is handed to the viewer rather than disposed here.
                fImprimir.cryRpt = cr
                fImprimir.Show(Me)
            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                cr.Dispose()
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
            cr.Dispose()
        End If

        ' Runs after the success, empty and query-error branches alike.
        rsConsulta.Close()
        Me.Enabled = True
        fAguarde.Close()

    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub
End Class
