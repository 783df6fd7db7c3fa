Imports Modulos

Public Class frmRelUCDesligadaRamal

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btPesquisar_Click(sender As Object, e As EventArgs) Handles btPesquisar.Click
        Pesquisar()
    End Sub

    Private Sub Pesquisar()

        Dim data_corte_anterior As Date
        Dim data_corte As Date
        ' The server clock from GetDataHoraMySQL is the reference, not the local machine's. If
        ' txtDias holds 30, the cutoff is the server date minus 30 days.
        data_corte_anterior = classPrincipal.GetDataHoraMySQL

        ' With an empty day count nothing happens, and the previous results stay on screen.
        If txtDias.Text.Length > 0 Then
            data_corte = data_corte_anterior.AddDays(CDbl(txtDias.Text) * -1)
            ' A unit without a disconnection date is always included, whatever the cutoff.
            Dim wSQL As String = "select id,zlc,nome,data_desligamento,id_ramal,id_medidor,situacao from uc where (situacao='D' or situacao='I') and not (id_ramal=0 or isnull(id_ramal)) and (data_desligamento<='" & Format(data_corte, "yyyy-MM-dd") & "' or isnull(data_desligamento))"
            Dim Tabela As New ADODB.Recordset
            Dim item As New ListViewItem
            Dim sequencia_os As Double = 0
            ' The generate button stays disabled if the query fails or returns no rows.
            btGerarOS.Enabled = False
            lvResultado.Items.Clear()
            If classMySQL.Consultar(wSQL, Tabela, True, True) Then
                If Tabela.RecordCount > 0 Then
                    pgb.Value = 0
                    pgb.Minimum = pgb.Value
                    pgb.Maximum = Tabela.RecordCount
                    lblRegistros.Text = "(" & CStr(Tabela.RecordCount) & ") Registro(s) encontrado(s)."
                    Do While Not Tabela.EOF
                        ' Each row runs one extra query to look up its existing order.
                        sequencia_os = VerificaOSRetiradaRamal(CDbl(Tabela.Fields("id").Value))
                        item = lvResultado.Items.Add(Format(Tabela.Fields("id").Value, "00000"))
                        item.SubItems.Add(Tabela.Fields("zlc").Value.ToString)
                        item.SubItems.Add(Tabela.Fields("nome").Value.ToString)
                        ' If formatting the disconnection date fails, "-" is shown instead.
                        Try
                            item.SubItems.Add(Format(Tabela.Fields("data_desligamento").Value, "dd/MM/yyyy"))
                        Catch ex As Exception
                            item.SubItems.Add("-")
                        End Try
                        item.SubItems.Add(Tabela.Fields("id_ramal").Value.ToString)
                        item.SubItems.Add(Tabela.Fields("id_medidor").Value.ToString)
                        ' A zero sequence shows as "00000", which later parses back to 0 and means
                        ' "no order yet". Sub-item index 6 is this column and is read by
                        ' GerarOSRetiradaRamal and the double-click handler.
                        item.SubItems.Add(Format(sequencia_os, "00000"))
                        item.SubItems.Add(Tabela.Fields("situacao").Value.ToString)
                        ' Rows that already have an order are shown green and left unchecked. Rows
                        ' without one are pre-checked, so generation targets them by default.
                        If sequencia_os > 0 Then
                            item.BackColor = Color.ForestGreen
                        Else
                            item.Checked = True
                        End If

                        pgb.Value += 1
                        Tabela.MoveNext()
                    Loop
                    btGerarOS.Enabled = True
                Else
                    lblRegistros.Text = "(0) Registro(s) encontrado(s)."
                End If
                Tabela.Close()
            End If
        End If
    End Sub

    Private Sub txtDias_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDias.KeyPress
        SomenteInteger(e.KeyChar)
    End Sub

    Private Function VerificaOSRetiradaRamal(id_uc As Double) As Double
        'verificar se tem OS 30.12.04
        'retornar sequencia_os
        'caso não tenha retornar 0
        Dim wSQL As String = "select sequencia_os from os where id_uc=" & id_uc & " and id_class_comercial='30.12.04' and isnull(data_cancelamento)"
        Dim wTable As New ADODB.Recordset
        ' Returns 0 when the query fails, finds nothing or yields null. When several orders match,
        ' only the first row read is used.
        VerificaOSRetiradaRamal = 0
        If classMySQL.Consultar(wSQL, wTable, True, True) Then
            If wTable.RecordCount > 0 Then
                If Not IsDBNull(wTable.Fields("sequencia_os").Value) Then
                    VerificaOSRetiradaRamal = CDbl(wTable.Fields("sequencia_os").Value)
                End If
            End If
            wTable.Close()
        End If
    End Function

    Private Sub btGerarOS_Click(sender As Object, e As EventArgs) Handles btGerarOS.Click
        If lvResultado.CheckedItems.Count > 0 Then
            If MsgBox("Deseja gerar OS 30.12.04 - Retirada de Ramal para todos as " & lvResultado.CheckedItems.Count & " UCs selecionadas?", vbQuestion + vbYesNo, "Atenção") = vbYes Then
                GerarOSRetiradaRamal()
            End If
        End If

    End Sub

    Private Sub GerarOSRetiradaRamal()
        Dim novoID As Double = 0
        Dim wSQL As String = ""
        Dim wTable As New ADODB.Recordset
        Dim cont As Double = 0

        ' A green row the user checked by hand is skipped here because its column 6 is not zero.
        For Each item As ListViewItem In lvResultado.CheckedItems
            If CDbl(item.SubItems(6).Text) = 0 Then
                'Checked mas ainda não gerou OS
                wSQL = "select id_consumidor,nome,regiao from uc where id=" & item.SubItems(0).Text
                If classMySQL.Consultar(wSQL, wTable, True, True) Then
                    If wTable.RecordCount > 0 Then
                        'iniciar evento atendimento
                        Dim protocolo As Double = IniciarAtendimento(True)
                        If protocolo > 0 Then
                            classPrincipal.AbrirOS(CStr(protocolo),
                                    CInt(wTable.Fields("id_consumidor").Value.ToString),
                                    "30.12.04",
                                    wTable.Fields("nome").Value.ToString,
                                    "RETIRADA DE RAMAL GERADA PELO SISTEMA",
                                    CInt(item.SubItems(0).Text),
                                    wTable.Fields("regiao").Value.ToString, 0, "", 0, "", 0, 0, CInt(classPrincipal.usuario.id_posto_atendimento), classPrincipal.usuario.ds_posto_atendimento, "")
                            ' The id is read right after AbrirOS, before any later insert in this
                            ' loop.
                            novoID = classPrincipal.GetLastInsertID("os")
                            item.SubItems(6).Text = Format(novoID, "00000")
                            ' Unchecking and colouring the row makes it look like a search result
                            ' that already has an order. Running generation again therefore does
                            ' not create a duplicate for it.
                            item.Checked = False
                            item.BackColor = Color.ForestGreen
                            cont += 1
                        End If
                    End If
                    wTable.Close()
                End If
            End If

        Next

        If cont > 0 Then
            MsgBox("OS de Retirada de Ramal gerada(s) com sucesso.", vbInformation, "Salvo")
        End If

    End Sub

    Private Function IniciarAtendimento(pProtocoloSequencial As Boolean) As Double

        Dim protocolo_atendimento As String = ""

        If pProtocoloSequencial Then
            ' The sequential mode uses the highest protocol plus one, padded to 14 digits (41
            ' becomes "00000000000042"). The other mode uses a 14-digit server timestamp, so both
            ' modes produce the same width.
            protocolo_atendimento = Format(classPrincipal.GetValorCampoTabela("MAX(`protocolo`) + 1", "`atendimento_comercial`", "", 1, True, ""), "00000000000000")
        Else
            protocolo_atendimento = Format(classPrincipal.GetDataHoraMySQL, "yyyyMMddHHmmss")
        End If

        Dim wSQLAtendimento As String = ""

        wSQLAtendimento = "INSERT INTO `atendimento_comercial` SET "
        wSQLAtendimento &= "`protocolo` = " & protocolo_atendimento & ", "
        wSQLAtendimento &= "`sub_protocolo` = 1, "
        wSQLAtendimento &= "`codigo_classificacao_comercial` = '30.12.04', "
        wSQLAtendimento &= "`data_hora` = '" & Format(classPrincipal.GetDataHoraMySQL, "yyyy-MM-dd HH:mm:ss") & "', "
        wSQLAtendimento &= "`evento` = 'I' "

        ' The protocol is returned as a number so callers can test it against 0.
        If classMySQL.Executar(wSQLAtendimento, True, True, 0) Then
            IniciarAtendimento = CDbl(protocolo_atendimento)
        Else
            IniciarAtendimento = 0
            MsgBox("Ocorreu um erro ao inicial o protocolo de atendimento!", vbCritical)
        End If

    End Function

    Private Sub lvResultado_DoubleClick(sender As Object, e As EventArgs) Handles lvResultado.DoubleClick
        Dim id As Double = 0
        Dim id_sub As Double = 0

        For Each item As ListViewItem In lvResultado.SelectedItems
            ' Rows still at sequence 0 are ignored. For the others, two lookups by sequencia_os
            ' get the order's id and id_sub for the viewer, and one window opens per selected row.
            If CDbl(item.SubItems(6).Text) <> 0 Then
                id = CDbl(classPrincipal.GetValorCampoTabela("id", "os", "sequencia_os=" & item.SubItems(6).Text, 0, True, ""))
                id_sub = CDbl(classPrincipal.GetValorCampoTabela("id_sub", "os", "sequencia_os=" & item.SubItems(6).Text, 0, True, ""))
                Dim frm As New frmOrdemServicoVisualizacao(CLng(id), CInt(id_sub))
                frm.Show(Me)
            End If
        Next

    End Sub
End Class
