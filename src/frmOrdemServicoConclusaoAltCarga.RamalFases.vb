' Loads and clears the ramal section of the load-change completion form, toggles the meter and
' ramal controls from their checkboxes, and holds two query-free or database-backed checks used
' elsewhere in the class. LocalizarRamal first empties the ramal text boxes through the clear
' button, then fills them from one active ramal row and lists the uc rows linked to it.
' VerificaVistoria and ValidaFasesLigacao return booleans and change no form state.
Imports Modulos

Partial Public Class frmOrdemServicoConclusaoAltCarga
    Inherits System.Windows.Forms.Form

#Region "Ramal"
    ''' <summary>
    ''' Both queries share one recordset, and the uc list is filled even when no active ramal row
    ''' matches, so the grouped list can show units while the ramal boxes stay empty.
    ''' </summary>
    Public Sub LocalizarRamal(ByVal Id_Ramal As Long)
        Dim fase_a As Integer = 0
        Dim fase_b As Integer = 0
        Dim fase_c As Integer = 0
        Dim fase_n As Integer = 0
        Dim tipo_ligacao As String = ""
        Dim SQL As String = ""
        Dim rsRamal As New ADODB.Recordset

        'Setar Valores iniciais
        btLimparRamal.PerformClick()
        ' The grouped list is cleared separately because the clear button only empties the text
        ' boxes.
        Me.lvRamalAgrupado.Items.Clear()

        'Inicio
        Try

            'SQL
            SQL = "SELECT * "
            SQL += "  FROM `" & strBD_Medicao & "`.`ramal` "
            SQL += " WHERE `id` = " & Id_Ramal & " "
            SQL += "   AND `ativo` = 1 "

            'Consulta
            If classMySQL.Consultar(SQL, rsRamal, True, True) = True Then
                With rsRamal
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then

                            'Dados
                            txtCodigoRamal.Text = Id_Ramal
                            ' A null phase counts as 0, and only a stored value of exactly 1 later
                            ' marks that phase as present.
                            fase_a = IIf(IsDBNull(.Fields("fase_a").Value) = True, 0, .Fields("fase_a").Value)
                            fase_b = IIf(IsDBNull(.Fields("fase_b").Value) = True, 0, .Fields("fase_b").Value)
                            fase_c = IIf(IsDBNull(.Fields("fase_c").Value) = True, 0, .Fields("fase_c").Value)
                            fase_n = IIf(IsDBNull(.Fields("fase_n").Value) = True, 0, .Fields("fase_n").Value)
                            ' For example, fase_a=1, fase_b=0, fase_c=1 and fase_n=1 give "ACN",
                            ' always in A, B, C, N order.
                            txtFaseLigacaoRamal.Text = IIf(fase_a = 1, "A", "") & IIf(fase_b = 1, "B", "") & IIf(fase_c = 1, "C", "") & IIf(fase_n = 1, "N", "")
                            ' A null type defaults to "A", and every value other than "S" is shown
                            ' as Aérea.
                            tipo_ligacao = IIf(IsDBNull(.Fields("tipo_ligacao").Value) = True, "A", .Fields("tipo_ligacao").Value)
                            txtTipoLigacaoRamal.Text = IIf(tipo_ligacao = "S", "Subterrânea", "Aérea")

                            txtCodigoAlmoxRamal.Text = IIf(IsDBNull(.Fields("id_almox").Value) = True, 0, .Fields("id_almox").Value)
                            txtDescricaoAlmoxRamal.Text = IIf(IsDBNull(.Fields("descricao_almox").Value) = True, "", .Fields("descricao_almox").Value)
                            txtFormacaoRamal.Text = IIf(IsDBNull(.Fields("descricao_formacao").Value) = True, "", .Fields("descricao_formacao").Value)

                        End If
                        ' The recordset is closed before it is passed to the second query.
                        .Close()
                    End If
                End With
            End If

            'SQL
            SQL = "SELECT `id`, `nome` "
            SQL += "  FROM `uc` "
            SQL += " WHERE `id_ramal` = " & Id_Ramal & " "

            'Consulta
            If classMySQL.Consultar(SQL, rsRamal, True, True) = True Then
                With rsRamal
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' Each uc row adds one item showing the id (0 when null) and its nome
                            ' as the first subitem.
                            Do While .EOF = False
                                Me.lvRamalAgrupado.Items.Add(IIf(IsDBNull(.Fields("id").Value) = True, 0, .Fields("id").Value))
                                Me.lvRamalAgrupado.Items(Me.lvRamalAgrupado.Items.Count - 1).SubItems.Add(IIf(IsDBNull(.Fields("nome").Value) = True, "", .Fields("nome").Value))
                                .MoveNext()
                            Loop
                        End If
                        .Close()
                    End If
                End With
            End If

        Catch ex As Exception
            ' On any error a message is shown, and whatever fields were already filled stay on
            ' screen.
            MsgBox("Erro: " & ex.Message, MsgBoxStyle.Exclamation, strTituloMensagem)
        Finally
            rsRamal = Nothing
        End Try

    End Sub

    Private Sub btPesqRamalAgrupado_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btPesqRamalAgrupado.Click
        ' Passes this form, the name of LocalizarRamal and a filter that leaves out rows whose
        ' id_ramal is 0.
        Call PesquisarRamalAgrupado(Me, "LocalizarRamal", "`id_ramal` <> 0 ")
    End Sub

    Private Sub btLimparRamal_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles btLimparRamal.Click
        txtCodigoRamal.Clear()
        txtTipoLigacaoRamal.Clear()
        txtFaseLigacaoRamal.Clear()
        txtDescricaoAlmoxRamal.Clear()
        txtCodigoAlmoxRamal.Clear()
        txtFormacaoRamal.Clear()
    End Sub


#End Region

#Region "Medidor"

    ''' <summary>
    ''' The meter code box and its search and clear buttons can be used only while the meter-swap
    ''' box is checked.
    ''' </summary>
    Private Sub chkTrocaMedidor_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkTrocaMedidor.CheckedChanged
        If chkTrocaMedidor.Checked = True Then
            Me.txtCodigoMedidor.Enabled = True
            Me.btPesqMedidor.Enabled = True
            Me.btLimparMedidor.Enabled = True
        Else
            Me.txtCodigoMedidor.Enabled = False
            Me.btPesqMedidor.Enabled = False
            Me.btLimparMedidor.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Unchecking ramal removal disables the whole ramal group, so its search and clear buttons
    ''' stop responding too.
    ''' </summary>
    Private Sub chkRetiradaRamal_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRetiradaRamal.CheckedChanged
        If chkRetiradaRamal.Checked = True Then
            grpRamal.Enabled = True
        Else
            grpRamal.Enabled = False
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Looks for non-cancelled child orders of class '30.01.01' under the given protocol and
    ''' sub-protocol. With Aberta True it returns True when at least one is still unconcluded; with
    ''' Aberta False it returns True when none is concluded without rejection. A failed query or any
    ''' exception gives False.
    ''' </summary>
    Private Function VerificaVistoria(ByVal id_protocolo As Double, ByVal id_protocolo_sub As Integer, ByVal Aberta As Boolean) As Boolean
        Dim strSQL As String = ""
        Dim rsOS As New ADODB.Recordset
        Dim retorno As Boolean = False

        Try
            strSQL = "SELECT `id_sub` "
            strSQL = strSQL & "  FROM `os` "
            strSQL = strSQL & " WHERE `id` = " & id_protocolo & " "
            strSQL = strSQL & "   AND `id_sub_parent` = " & id_protocolo_sub & " "
            strSQL = strSQL & "   AND `id_class_comercial` = '30.01.01' "
            strSQL = strSQL & "   AND `data_cancelamento` IS NULL "

            If Aberta = True Then
                strSQL = strSQL & "   AND `data_conclusao` IS NULL "
            Else
                strSQL = strSQL & "   AND `data_conclusao` IS NOT NULL "
                strSQL = strSQL & "   AND `data_reprovacao` IS NULL "
            End If

            If classMySQL.Consultar(strSQL, rsOS, True, True) Then
                With rsOS
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If Aberta = True Then
                            If .RecordCount > 0 Then
                                retorno = True
                            End If
                        Else
                            If .RecordCount = 0 Then
                                retorno = True
                            End If
                        End If
                        .Close()
                    End If
                End With
            End If

            Return retorno

        Catch ex As Exception
            Return False
        Finally
            rsOS = Nothing
        End Try
    End Function

    Private Function ValidaFasesLigacao(ByVal descricao_tipo_fase As String, ByVal fase_ligacao As String) As Boolean
        Dim resultado As Boolean = False
        ' Only the first letter of the description decides the expected phase count, and an empty
        ' description falls into Case Else.
        Dim aux_ As String = Strings.Left(descricao_tipo_fase, 1)

        ' Returns True when the phase count does not match. N is removed before counting, so for a
        ' description starting with "T" and "ABN", "AB" has length 2, not 3, and the result is
        ' True.
        Select Case aux_
            Case "M"
                If fase_ligacao.Replace("N", "").Length <> 1 Then
                    resultado = True
                End If
            Case "B"
                If fase_ligacao.Replace("N", "").Length <> 2 Then
                    resultado = True
                End If
            ' T and P both expect three phase letters.
            Case "T"
                If fase_ligacao.Replace("N", "").Length <> 3 Then
                    resultado = True
                End If
            Case "P"
                If fase_ligacao.Replace("N", "").Length <> 3 Then
                    resultado = True
                End If
            ' Any other leading letter never reports a mismatch.
            Case Else
                resultado = False
        End Select

        Return resultado
    End Function

End Class
