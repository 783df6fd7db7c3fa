''' <summary>
''' Finds and selects entries in a ComboBox whose items are clsItemData, matching either the numeric
''' ItemData code or the Text1 text, and optionally narrowing the match by ItemData1 or Text2.
''' FindItem, FindItemText1 and ExisteItem share the same first-match scan. When NomeCampoApoio is
''' "ItemData1" or "Text2", that field's string must also equal CampoApoio; any other name accepts
''' the first code or text match. FindItem calls ExisteItem first. When nothing matches, indexing
''' Items(-1) throws, and the Catch clears the selection and text. GetItem is the only extension
''' method and reads back the selected code.
''' </summary>
Public Module ComboBoxExtensions

    Public Sub FindItem(ByVal combo As ComboBox, ByVal codigo As Integer,
                                      Optional ByVal CampoApoio As String = "", Optional ByVal NomeCampoApoio As String = "")

        Dim index As Integer = -1
        Dim itemSelecionado As String

        ' ExisteItem is called without CampoApoio, so this check looks only at the code.
        If Not ExisteItem(combo, codigo) Then
            combo.SelectedIndex = -1
        End If

        Try

            ' The first qualifying item wins. For example, if items 0 and 1 both have code 5, with
            ' ItemData1 values 1 and 2, then FindItem(combo, 5, "2", "ItemData1") skips item 0 and
            ' selects index 1.
            For indice As Integer = 0 To combo.Items.Count - 1

                If CType(combo.Items(indice), clsItemData).ItemData = codigo Then
                    Select Case NomeCampoApoio
                        Case "ItemData1"

                            If CType(combo.Items(indice), clsItemData).ItemData1.ToString = CampoApoio Then
                                index = indice
                            End If

                        Case "Text2"

                            If CType(combo.Items(indice), clsItemData).Text2.ToString = CampoApoio Then
                                index = indice
                            End If
                        Case Else
                            index = indice
                    End Select

                End If

                If index > -1 Then
                    Exit For
                End If
            Next

            ' If no item qualified, index is still -1 and this indexer throws, so control jumps to
            ' the Catch block.
            itemSelecionado = combo.Items(index).ToString

            combo.SelectedIndex = index
            ' clsItemData.ToString returns its Text field, so the box shows the item's display
            ' text.
            combo.Text = itemSelecionado

        Catch
            combo.SelectedIndex = index
            combo.Text = ""
        End Try

    End Sub

    Public Sub FindItemText1(ByVal combo As ComboBox, ByVal texto As String, Optional ByVal CampoApoio As String = "", Optional ByVal NomeCampoApoio As String = "")

        Dim index As Integer = -1
        Dim itemSelecionado As String

        Try

            For indice As Integer = 0 To combo.Items.Count - 1

                ' Both sides are upper-cased, so the comparison ignores case. A Nothing texto or a
                ' Nothing Text1 throws here and ends in the Catch, which clears the text.
                If CType(combo.Items(indice), clsItemData).Text1.ToUpper = texto.ToUpper Then
                    Select Case NomeCampoApoio
                        Case "ItemData1"

                            If CType(combo.Items(indice), clsItemData).ItemData1.ToString = CampoApoio Then
                                index = indice
                            End If

                        Case "Text2"

                            If CType(combo.Items(indice), clsItemData).Text2.ToString = CampoApoio Then
                                index = indice
                            End If
                        Case Else
                            index = indice
                    End Select

                End If

                If index > -1 Then
                    Exit For
                End If
            Next

            itemSelecionado = combo.Items(index).ToString

            combo.SelectedIndex = index
            combo.Text = itemSelecionado

        Catch
            combo.SelectedIndex = index
            combo.Text = ""
        End Try

    End Sub

    <System.Runtime.CompilerServices.Extension()>
    Public Function GetItem(ByVal combo As ComboBox) As Long

        Dim item As clsItemData

        Try

            ' TryCast yields Nothing when nothing is selected or the item is another type. Reading
            ' ItemData then throws, so -1 is returned for both cases.
            item = TryCast(combo.SelectedItem, clsItemData)
            Return item.ItemData

        Catch
            Return -1
        End Try

    End Function

    Public Function ExisteItem(ByVal combo As ComboBox, ByVal codigo As Integer,
                                      Optional ByVal CampoApoio As String = "", Optional ByVal NomeCampoApoio As String = "") As Boolean

        Dim index As Integer = -1

        Try

            For indice As Integer = 0 To combo.Items.Count - 1

                If CType(combo.Items(indice), clsItemData).ItemData = codigo Then
                    Select Case NomeCampoApoio
                        Case "ItemData1"

                            If CType(combo.Items(indice), clsItemData).ItemData1.ToString = CampoApoio Then
                                index = indice
                            End If

                        Case "Text2"

                            If CType(combo.Items(indice), clsItemData).Text2.ToString = CampoApoio Then
                                index = indice
                            End If
                        Case Else
                            index = indice
                    End Select

                End If

                If index > -1 Then
                    Exit For
                End If
            Next

            ' Any exception during the scan returns False, the same result as no match.
            If index > -1 Then
                Return True
            Else
                Return False
            End If


        Catch
            Return False
        End Try

    End Function

End Module
