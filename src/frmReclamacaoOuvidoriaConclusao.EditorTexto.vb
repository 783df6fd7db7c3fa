' Drives a rich-text editor for a closing text. Toolbar handlers apply bold, italic, underline,
' strikeout, alignment, offset, size and colours to the selection of richtbTextoEncerramento, and
' the selection-change handler reads the selection's style back into the four style buttons so the
' toolbar follows the caret. Style and size pass through the shared fields isngFonte and
' isngTamanhoFonte: change events and the size buttons write them, and RichTextBoxFormataTexto
' reads them to build the new selection font. Templates from `modelos_cartas` can be loaded into
' the editor, and saving writes the editor's RTF into the `conclusao` column of both `ouvidoria`
' and `ouvidoria_conclusao` inside one transaction.
Imports System.Windows.Forms
Imports System.Drawing
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Partial Public Class frmReclamacaoOuvidoriaConclusao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the selection font so that each style flag matches its toolbar button. The size is
    ''' whatever isngTamanhoFonte already holds, set by the selection, font or size-button handlers.
    ''' The font name comes from the box's base Font, not from the selection.
    ''' </summary>
    Private Sub RichTextBoxFormataTexto()

        Dim estilo As New FontStyle

        Try

            ' The selection style is read first, so the flag arithmetic below starts from the
            ' text's real style and not from a stale field value. If SelectionFont is Nothing, as
            ' when the selection mixes fonts, this throws and the Catch leaves the text unchanged.
            isngFonte = CInt(Me.richtbTextoEncerramento.SelectionFont.Style)

            With Me.richtbTextoEncerramento.SelectionFont

                ' A flag is subtracted only when it is set and added only when it is clear, so
                ' each single-bit flag (Bold 1, Italic 2, Underline 4, Strikeout 8) never goes
                ' negative or doubles. Example: Bold|Underline is 5; with bold unchecked and
                ' italic checked this gives 5 - 1 + 2 = 6, which is Italic|Underline.
                If .Bold Then
                    If Not tspbBarraFerramentasNegrito.Checked Then
                        isngFonte -= FontStyle.Bold
                    End If
                Else
                    If tspbBarraFerramentasNegrito.Checked Then
                        isngFonte += FontStyle.Bold
                    End If
                End If

                If .Italic Then
                    If Not tspbBarraFerramentasItalico.Checked Then
                        isngFonte -= FontStyle.Italic
                    End If
                Else
                    If tspbBarraFerramentasItalico.Checked Then
                        isngFonte += FontStyle.Italic
                    End If
                End If

                If .Underline Then
                    If Not tspbBarraFerramentasSublinhado.Checked Then
                        isngFonte -= FontStyle.Underline
                    End If
                Else
                    If tspbBarraFerramentasSublinhado.Checked Then
                        isngFonte += FontStyle.Underline
                    End If
                End If

                If .Strikeout Then
                    If Not tspbBarraFerramentasTachado.Checked Then
                        isngFonte -= FontStyle.Strikeout
                    End If
                Else
                    If tspbBarraFerramentasTachado.Checked Then
                        isngFonte += FontStyle.Strikeout
                    End If
                End If

            End With
            ' The integer result converts back to FontStyle here, replacing the Regular value
            ' estilo started with.
            estilo = isngFonte

            ' This Font constructor measures size in points, which matches the SizeInPoints values
            ' stored in isngTamanhoFonte.
            Me.richtbTextoEncerramento.SelectionFont = New Font(Me.richtbTextoEncerramento.Font.Name, _
                                                     isngTamanhoFonte, _
                                                     estilo)
            ' The size box shows the size actually applied; after an increase from 11 it reads 12.
            Me.tsplBarraFerramentasTamanhoFonte.Text = Me.richtbTextoEncerramento.SelectionFont.SizeInPoints

        Catch ex As Exception


        End Try
    End Sub

    ''' <summary>
    ''' Syncs the four style buttons with the style of the current selection. It is called from the
    ''' selection-change handler after the shared fields are refreshed.
    ''' </summary>
    Private Sub RichTextBoxPegaFormato()

        Try

            ' Each combination of bold, italic, underline and strikeout sets the four buttons.
            Select Case Me.richtbTextoEncerramento.SelectionFont.Style

                ' The cases cover all sixteen combinations of the four flags, so any style made
                ' only of these flags matches exactly one case. The arguments are always in the
                ' order bold, italic, underline, strikeout.
                Case (FontStyle.Bold)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, False, False, False)

                ' Bold Or Underline is 1 Or 4 = 5, so a bold underlined selection checks only the
                ' first and third buttons.
                Case (FontStyle.Bold Or FontStyle.Underline)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, False, True, False)

                Case (FontStyle.Bold Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, False, False, True)

                Case (FontStyle.Bold Or FontStyle.Underline Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, False, True, True)

                Case (FontStyle.Bold Or FontStyle.Italic)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, True, False, False)

                Case (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, True, True, False)

                Case (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, True, False, True)

                Case (FontStyle.Bold Or FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(True, True, True, True)

                Case (FontStyle.Italic)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, True, False, False)

                Case (FontStyle.Italic Or FontStyle.Underline)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, True, True, False)

                Case (FontStyle.Italic Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, True, False, True)

                Case (FontStyle.Italic Or FontStyle.Underline Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, True, True, True)

                Case (FontStyle.Underline)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, False, True, False)

                Case (FontStyle.Underline Or FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, False, True, True)

                Case (FontStyle.Strikeout)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, False, False, True)

                Case (FontStyle.Regular)

                    RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(False, False, False, False)

            End Select


            ' Size is in the font's own unit. It agrees with the SizeInPoints shown elsewhere for
            ' point-based fonts, such as those built in RichTextBoxFormataTexto.
            Me.tsplBarraFerramentasTamanhoFonte.Text = Me.richtbTextoEncerramento.SelectionFont.Size.ToString

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets each style button's Checked to its argument. A true argument writes Checked only when
    ''' the button is still clear; a false argument always clears it. The net effect equals
    ''' assigning each argument directly.
    ''' </summary>
    Private Sub RichTextBoxMarcaDesmarcaBotoesBarraFerramentas(ByVal ablnNegrito As Boolean, _
                                                               ByVal ablnItalico As Boolean, _
                                                               ByVal ablnSublinhado As Boolean, _
                                                               ByVal ablnTachado As Boolean)

        If ablnNegrito = True Then
            If Not tspbBarraFerramentasNegrito.Checked Then
                tspbBarraFerramentasNegrito.Checked = ablnNegrito
            End If
        Else
            tspbBarraFerramentasNegrito.Checked = False
        End If

        If ablnItalico = True Then
            If Not tspbBarraFerramentasItalico.Checked Then
                tspbBarraFerramentasItalico.Checked = ablnItalico
            End If
        Else
            tspbBarraFerramentasItalico.Checked = False
        End If

        If ablnSublinhado = True Then
            If Not tspbBarraFerramentasSublinhado.Checked Then
                tspbBarraFerramentasSublinhado.Checked = ablnSublinhado
            End If
        Else
            tspbBarraFerramentasSublinhado.Checked = False
        End If

        If ablnTachado = True Then
            If Not tspbBarraFerramentasTachado.Checked Then
                tspbBarraFerramentasTachado.Checked = ablnTachado
            End If
        Else
            tspbBarraFerramentasTachado.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' The button's caption is what Salvar receives, so changing the caption changes the value
    ''' passed.
    ''' </summary>
    Private Sub tsbConcluir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsbConcluir.Click

        Salvar(tsbConcluir.Text)

    End Sub

    Private Sub tsbCancelar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsbCancelar.Click

        ' Same call as Concluir, distinguished only by the caption text passed.
        Salvar(tsbCancelar.Text)

    End Sub

    Private Sub tsbFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsbFechar.Click

        Me.Close()

    End Sub

    Private Sub btnNovoModelosCartas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnNovoModelosCartas.Click

        ' The template form opens modeless and owned by this form. Templates it creates show up in
        ' cmbModelos only after the reload button is pressed.
        With New Cadastro.UI.frmCadastroModeloCarta
            .Show(Me)
        End With

    End Sub

    Private Sub btnRecarregaModelosCartas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnRecarregaModelosCartas.Click

        ' Refills cmbModelos from `modelos_cartas`, using id and descricao, keeping rows whose
        ' descricao_modelos_cartas_tipos contains "Ouvidoria", sorted ascending by descricao.
        Call CarregaTabelaComboBox(Me.cmbModelos, "modelos_cartas", "id", "descricao", "descricao_modelos_cartas_tipos LIKE '%Ouvidoria%'", "descricao", "ASC", Nothing, False)

    End Sub

    Private Sub btnLimpaModelosCartas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnLimpaModelosCartas.Click

        ' An index of -1 clears the selection but keeps the list items.
        Me.cmbModelos.SelectedIndex = -1

    End Sub

    ''' <summary>
    ''' Replaces the whole editor content with the RTF of the template chosen in cmbModelos. If the
    ''' query returns no row, the editor keeps its current text.
    ''' </summary>
    Private Sub btnInsereModelosCartas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnInsereModelosCartas.Click

        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset

        strSQL = "SELECT * "
        strSQL &= "  FROM `modelos_cartas` "
        strSQL &= " WHERE `id` = " & GetValorComboBoxDDS(Me.cmbModelos, 0)

        If Consultar(strSQL, rst, True, True) Then
            With rst
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        ' A NULL `modelo_rtf` becomes an empty string, which clears the editor
                        ' rather than failing.
                        Me.richtbTextoEncerramento.Rtf = IIf(IsDBNull(.Fields("modelo_rtf").Value), "", .Fields("modelo_rtf").Value)
                    End If
                    ' The recordset is closed only when it was opened, and the reference is
                    ' dropped afterwards either way.
                    .Close()
                End If
            End With
        End If
        rst = Nothing

    End Sub

    Private Sub tspbBarraFerramentasRefazer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasRefazer.Click

        If Me.richtbTextoEncerramento.CanRedo Then
            Me.richtbTextoEncerramento.Redo()
        End If

    End Sub

    Private Sub tspbBarraFerramentasDesfazer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasDesfazer.Click

        ' Undo is guarded by CanUndo, and the TextChanged handler keeps this button's Enabled
        ' state in step with it.
        If Me.richtbTextoEncerramento.CanUndo Then
            Me.richtbTextoEncerramento.Undo()
        End If

    End Sub

    ''' <summary>
    ''' All four style buttons call the same routine. That routine rereads every button, so clicking
    ''' any one of them reapplies the full set of flags along with the stored size.
    ''' </summary>
    Private Sub tspbBarraFerramentasNegrito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasNegrito.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasItalico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasItalico.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasSublinhado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasSublinhado.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasTachado_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasTachado.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasAlinharEsquerda_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasAlinharEsquerda.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            Me.richtbTextoEncerramento.SelectionAlignment = HorizontalAlignment.Left
        End If

    End Sub

    Private Sub tspbBarraFerramentasCentralizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasCentralizar.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            Me.richtbTextoEncerramento.SelectionAlignment = HorizontalAlignment.Center
        End If

    End Sub

    Private Sub tspbBarraFerramentasAlinharDireita_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasAlinharDireita.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            Me.richtbTextoEncerramento.SelectionAlignment = HorizontalAlignment.Right
        End If

    End Sub

    Private Sub tspbBarraFerramentasSubscrito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
       Handles tspbBarraFerramentasSubscrito.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            ' Toggles subscript by a -10 pixel offset. Clicking again on exactly -10 resets it to
            ' 0, and a superscripted selection at +10 jumps straight to -10.
            If Me.richtbTextoEncerramento.SelectionCharOffset = -10 Then
                Me.richtbTextoEncerramento.SelectionCharOffset = 0
            Else
                Me.richtbTextoEncerramento.SelectionCharOffset = -10
            End If
        End If

    End Sub

    Private Sub tspbBarraFerramentasSobrescrito_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasSobrescrito.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            ' Mirror of subscript: toggles between +10 and 0, and any other offset becomes +10.
            If Me.richtbTextoEncerramento.SelectionCharOffset = 10 Then
                Me.richtbTextoEncerramento.SelectionCharOffset = 0
            Else
                Me.richtbTextoEncerramento.SelectionCharOffset = 10
            End If
        End If

    End Sub

    Private Sub tspbBarraFerramentasAumentarFonte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasAumentarFonte.Click

        If Me.richtbTextoEncerramento.CanSelect AndAlso Me.richtbTextoEncerramento.SelectionFont IsNot Nothing Then
            ' The new size is one point above the selection's, such as 11 to 12, and
            ' RichTextBoxFormataTexto applies it together with the current button styles.
            isngTamanhoFonte = Me.richtbTextoEncerramento.SelectionFont.SizeInPoints + 1.0
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasReduzirFonte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasReduzirFonte.Click

        If Me.richtbTextoEncerramento.CanSelect AndAlso Me.richtbTextoEncerramento.SelectionFont IsNot Nothing Then
            ' One point down, such as 12 to 11. At 1 point this yields 0, which the Font
            ' constructor rejects, and the exception is caught inside RichTextBoxFormataTexto, so
            ' the text stays as it is.
            isngTamanhoFonte = Me.richtbTextoEncerramento.SelectionFont.SizeInPoints - 1.0
            RichTextBoxFormataTexto()
        End If

    End Sub

    Private Sub tspbBarraFerramentasTextoRealce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasTextoRealce.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            ' Both colour buttons share cdgCores, so the dialog opens on the last colour picked by
            ' either one. Cancel leaves the colour unchanged.
            If cdgCores.ShowDialog() = DialogResult.OK Then
                Me.richtbTextoEncerramento.SelectionBackColor = cdgCores.Color
            End If
        End If

    End Sub

    Private Sub tspbBarraFerramentasTextoCor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tspbBarraFerramentasTextoCor.Click

        If Me.richtbTextoEncerramento.CanSelect Then
            If cdgCores.ShowDialog() = DialogResult.OK Then
                Me.richtbTextoEncerramento.SelectionColor = cdgCores.Color
            End If
        End If

    End Sub

    Private Sub tsbImprimir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsbImprimir.Click

        ' The wait form is shown until printing ends.
        Dim frmAguarde As New Apoio.UI.frmAguarde
        ' The wait form is shown without blocking and is closed once the print call ends.
        frmAguarde.Show(Me)
        ' Finally closes the wait form even when printing throws, and the exception still
        ' propagates after it closes.
        Try

        Call Relatorio.UI.modImpressao.ImprimirReclamacaoOuvidoria(Me, Me.ilngIdOuvidoria, False)

        Finally
            frmAguarde.Close()
        End Try

    End Sub

    Private Sub richtbTextoEncerramento_FontChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles richtbTextoEncerramento.FontChanged

        ' A font or style change on the box itself resets the shared fields from the base Font,
        ' not from the selection.
        isngFonte = Me.richtbTextoEncerramento.Font.Style
        isngTamanhoFonte = Me.richtbTextoEncerramento.Font.SizeInPoints

    End Sub

    Private Sub richtbTextoEncerramento_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles richtbTextoEncerramento.SelectionChanged

        ' SelectionFont is Nothing when the selection spans several fonts. In that case the fields
        ' and buttons keep their previous values.
        If Me.richtbTextoEncerramento.SelectionFont Is Nothing Then Exit Sub

        isngFonte = Me.richtbTextoEncerramento.SelectionFont.Style
        isngTamanhoFonte = Me.richtbTextoEncerramento.SelectionFont.SizeInPoints
        ' The size is converted implicitly from Single to text for the size box.
        tsplBarraFerramentasTamanhoFonte.Text = Me.richtbTextoEncerramento.SelectionFont.SizeInPoints

        RichTextBoxPegaFormato()

    End Sub

    Private Sub richtbTextoEncerramento_StyleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles richtbTextoEncerramento.StyleChanged

        isngFonte = Me.richtbTextoEncerramento.Font.Style
        isngTamanhoFonte = Me.richtbTextoEncerramento.Font.SizeInPoints

    End Sub

    Private Sub richtbTextoEncerramento_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles richtbTextoEncerramento.TextChanged

        ' Each edit updates the undo and redo buttons to match what the box can currently undo or
        ' redo.
        tspbBarraFerramentasDesfazer.Enabled = Me.richtbTextoEncerramento.CanUndo
        tspbBarraFerramentasRefazer.Enabled = Me.richtbTextoEncerramento.CanRedo

    End Sub

    ''' <summary>
    ''' Saves the editor's RTF as the closing text in two tables.
    ''' </summary>
    Private Sub tsbSalvarTextoEncerramento_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles tsbSalvarTextoEncerramento.Click

        Dim dtmDataHoraSistema As Date = GetDataHoraMySQL()
        Dim strSQL As String = ""

        Try

            ' Both updates run on dbConnection, the same connection ExecutarComTextoConclusao
            ' uses, so they commit or roll back together.
            dbConnection.Execute("START TRANSACTION")

            'ouvidoria

            strSQL = "UPDATE `ouvidoria` SET " & vbNewLine
            strSQL &= " `conclusao` = ? " & vbNewLine
            ' The `?` placeholder is bound to the RTF by ExecutarComTextoConclusao, while the id
            ' is written into the SQL text.
            strSQL &= "WHERE `id` = " & Me.ilngIdOuvidoria & " "

            ExecutarComTextoConclusao(strSQL, Me.richtbTextoEncerramento.Rtf)

            'ouvidoria_conclusao

            strSQL = "UPDATE `ouvidoria_conclusao` SET " & vbNewLine
            strSQL &= " `conclusao` = ? " & vbNewLine
            ' Rows of `ouvidoria_conclusao` are matched by id_ouvidoria, so every row for this id
            ' gets the same text. Matching zero rows is not an error.
            strSQL &= "WHERE `id_ouvidoria` = " & Me.ilngIdOuvidoria & " " & vbNewLine

            ExecutarComTextoConclusao(strSQL, Me.richtbTextoEncerramento.Rtf)


            ' COMMIT is reached only after both updates succeed. Only then are Concluir and
            ' Cancelar disabled.
            dbConnection.Execute("COMMIT")

            MsgBox("Alterado texto da Conclusão com sucesso!", MsgBoxStyle.Information)

            Me.tsbConcluir.Enabled = False
            Me.tsbCancelar.Enabled = False


        Catch ex As Exception

            ' On any failure the message box is shown first and ROLLBACK runs after it closes, so
            ' the transaction stays open while the message is on screen. Afterwards neither table
            ' keeps the new text.
            MsgBox("Erro " & ex.Message.ToString, MsgBoxStyle.Critical, strTituloMensagem)
            dbConnection.Execute("ROLLBACK")

        End Try

    End Sub

    ''' <summary>
    ''' Runs one SQL statement with a single positional input parameter holding the text as a long
    ''' character value.
    ''' </summary>
    Private Sub ExecutarComTextoConclusao(ByVal astrSQL As String, ByVal astrTexto As String)

        Dim cmd As New ADODB.Command

        ' Using the shared dbConnection keeps this command inside any transaction the caller has
        ' started.
        cmd.ActiveConnection = dbConnection
        cmd.CommandType = ADODB.CommandTypeEnum.adCmdText
        cmd.CommandText = astrSQL
        ' The parameter size is the text length but at least 1, so an empty RTF still gives a size
        ' of 1.
        cmd.Parameters.Append(cmd.CreateParameter("conclusao", _
                                                  ADODB.DataTypeEnum.adLongVarChar, _
                                                  ADODB.ParameterDirectionEnum.adParamInput, _
                                                  Math.Max(astrTexto.Length, 1), _
                                                  astrTexto))
        cmd.Execute()

    End Sub

End Class
