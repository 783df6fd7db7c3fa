Imports ADODB
Imports Modulos
Imports Modulos.classPrincipal

Partial Public Class frmOrdemServicoConclusaoNovaLigacao
    Inherits System.Windows.Forms.Form

    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As Integer)
        InitializeComponent()

        protocolo = pProtocolo
        sub_protocolo = pSubProtocolo
    End Sub

    Private Sub CarregaComboTensao()

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        cmbTensao.Items.Clear()

        sql = "SELECT `tensao` "
        sql &= "FROM `tensao` "
        sql &= "ORDER BY `tensao` "

        If classMySQL.Consultar(sql, rst, True, True) Then

            Do Until rst.EOF

                cmbTensao.Items.Add(rst.Fields("tensao").Value)

                rst.MoveNext()

            Loop

            ' With a single voltage it is preselected, so the user does not have to choose it.
            If cmbTensao.Items.Count = 1 Then
                cmbTensao.SelectedIndex = 0
            End If

        End If

    End Sub

    Private Sub CarregaZLC()

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        cmbTensao.Items.Clear()

        sql = "SELECT `tensao` "
        sql &= "FROM `tensao` "
        sql &= "ORDER BY `tensao` "

        If classMySQL.Consultar(sql, rst, True, True) Then

            Do Until rst.EOF

                cmbTensao.Items.Add(rst.Fields("tensao").Value)

                rst.MoveNext()

            Loop

            If cmbTensao.Items.Count = 1 Then
                cmbTensao.SelectedIndex = 0
            End If

        End If

    End Sub

    Private Sub CarregaVistorias()

        Dim status As String = ""
        Dim status_sub As String = ""
        Dim vistoria_id As Double = 0
        Dim vistoria_sub_id As Integer = 0
        Dim data As Date = GetDataHoraMySQL()
        Dim data_conclusao As Date = GetDataHoraMySQL()
        Dim data_reprovacao As Date = GetDataHoraMySQL()
        Dim motivo_reprovacao As String = ""
        Dim data_cancelamento As Date = GetDataHoraMySQL()
        Dim motivo_cancelamento As String = ""
        Dim ti As String = ""
        Dim prazo As Integer = 0

        Dim sql As String = ""
        Dim rst As New ADODB.Recordset

        lvVistorias.Items.Clear()

        ' Rows are the order's child records (id = protocolo, id_sub_parent = sub_protocolo) with
        ' commercial class 30.01.01. CLng keeps the protocol numeric in the SQL text and throws if
        ' it is not a number.
        sql = "SELECT `os`.*, `os_reprovacao`.`motivo` `motivo_reprovacao`, `os_cancelamento`.`motivo` `motivo_cancelamento` "
        sql &= " FROM " & strBancoDados & ".`os` "
        sql &= " LEFT JOIN " & strBancoDados & ".`os_reprovacao` ON(`os_reprovacao`.`protocolo` = `os`.`id` AND `os_reprovacao`.`sub_protocolo` = `os`.`id_sub`) "
        sql &= " LEFT JOIN " & strBancoDados & ".`os_cancelamento` ON(`os_cancelamento`.`protocolo` = `os`.`id` AND `os_cancelamento`.`sub_protocolo` = `os`.`id_sub`) "
        sql &= "WHERE `os`.`id` = " & CLng(Me.protocolo) & " "
        sql &= "  AND `os`.`id_sub_parent` = " & sub_protocolo & " "

        ' Complemento
        sql &= "  AND `os`.`id_class_comercial` = '30.01.01' "

        If classMySQL.Consultar(sql, rst, True, True) Then

            With rst

                ' 1 is ADODB adStateOpen. The recordset is closed only when it was actually
                ' opened.
                If .State = 1 Then

                    If .RecordCount > 0 Then

                        Do While Not .EOF

                            ' A null status is shown as "Incluída", so such rows can be opened by
                            ' double-click.
                            status = IIf(IsDBNull(.Fields("status").Value), "Incluída", .Fields("status").Value)

                            status_sub = IIf(IsDBNull(.Fields("status_sub").Value), "", .Fields("status_sub").Value)

                            vistoria_id = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)

                            vistoria_sub_id = IIf(IsDBNull(.Fields("id_sub").Value), 0, .Fields("id_sub").Value)

                            ' A null date keeps the previous row's value, or the server time for
                            ' the first row.
                            data = IIf(IsDBNull(.Fields("data").Value), data, .Fields("data").Value)

                            ' A null date becomes the 1900-01-01 marker that is compared below to
                            ' show a blank cell. 01/01 reads the same in day-first and month-first
                            ' cultures, so parsing does not depend on locale.
                            data_conclusao = IIf(IsDBNull(.Fields("data_conclusao").Value), "01/01/1900 00:00:00", .Fields("data_conclusao").Value)

                            data_reprovacao = IIf(IsDBNull(.Fields("data_reprovacao").Value), "01/01/1900 00:00:00", .Fields("data_reprovacao").Value)

                            motivo_reprovacao = IIf(IsDBNull(.Fields("motivo_reprovacao").Value), "", .Fields("motivo_reprovacao").Value)

                            data_cancelamento = IIf(IsDBNull(.Fields("data_cancelamento").Value), "01/01/1900 00:00:00", .Fields("data_cancelamento").Value)

                            motivo_cancelamento = IIf(IsDBNull(.Fields("motivo_cancelamento").Value), "", .Fields("motivo_cancelamento").Value)

                            ti = IIf(IsDBNull(.Fields("ti").Value), "", .Fields("ti").Value)

                            prazo = IIf(IsDBNull(.Fields("prazo").Value), 0, .Fields("prazo").Value)

                            With lvVistorias.Items

                                'vistoria / sub_vistoria
                                .Add(status)
                                ' Column order is fixed: status, sub status, id, id_sub, date,
                                ' completion, rejection date and reason, cancellation date and
                                ' reason, ti, deadline. The double-click handler reads id and
                                ' id_sub by index 2 and 3.
                                With .Item(.Count - 1).SubItems
                                    .Add(status_sub)
                                    .Add(CStr(vistoria_id))
                                    .Add(CStr(vistoria_sub_id))
                                    .Add(CStr(data))

                                    If data_conclusao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        .Add("")
                                    Else
                                        .Add(CStr(data_conclusao))
                                    End If

                                    If data_reprovacao = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        ' Two blanks keep the later columns aligned when there is
                                        ' no rejection.
                                        .Add("")
                                        .Add("")
                                    Else
                                        .Add(CStr(data_reprovacao))
                                        .Add(motivo_reprovacao)
                                    End If

                                    If data_cancelamento = Convert.ToDateTime("01/01/1900 00:00:00") Then
                                        ' Two blanks keep ti and the deadline in their columns
                                        ' when there is no cancellation.
                                        .Add("")
                                        .Add("")
                                    Else
                                        .Add(CStr(data_cancelamento))
                                        .Add(motivo_cancelamento)
                                    End If

                                    .Add(ti)
                                    .Add(CStr(prazo))

                                End With

                            End With

                            .MoveNext()

                        Loop

                    End If

                    .Close()

                End If

            End With

        End If

        rst = Nothing

    End Sub

    Private Sub lvVistorias_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvVistorias.MouseDoubleClick
        If lvVistorias.Items.Count > 0 Then

            For Each lvItem As ListViewItem In lvVistorias.SelectedItems

                ' Only included inspections open. Other statuses are ignored silently.
                If lvItem.SubItems(0).Text = "Incluída" Then

                    ' vistoria incluída
                    Dim vistoria As New frmOrdemServicoConclusaoVistoria(lvItem.SubItems(2).Text, CInt(lvItem.SubItems(3).Text))
                    vistoria.Show(Me)

                End If
            Next

        End If
    End Sub

    Private Sub txtLivro_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtLivro.Leave
        ' The next code is looked up only when both zone and book are filled in.
        If txtZona.Text.Length > 0 And txtLivro.Text.Length > 0 Then
            ' localizar próxima ZLC
            LocalizarProximaZLC()
        End If
    End Sub

    Private Sub LocalizarProximaZLC()
        ' Próxima conta livre na zona e livro informados
        Dim rst As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT IFNULL(MAX(CAST(`conta` AS UNSIGNED)), 0) + 1 AS `proxima` FROM `" & strBD_FatWin & "`.`uc_faturamento` WHERE `zona` = ? AND `livro` = ?", txtZona.Text, txtLivro.Text)

        txtConta.Text = Format(CLng(rst.Fields("proxima").Value), "000000")
    End Sub
End Class
