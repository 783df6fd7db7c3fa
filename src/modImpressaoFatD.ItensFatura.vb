' Prepares an invoice's service items for printing and maintains the print-support tables, all
' through classMySQL against the database named by classPrincipal.strBD_FatWin. ArrumaItensImp
' reads an invoice's packed item string and calls BuscaCodItem once per item. BuscaCodItem hands
' each item back through the shared codserv, VlrCodServ and RefCodServ variables, which must be
' read before its next call. Items with one of eleven known code prefixes are added to a ListView
' with a description from codTodescri, and the invoice is then marked as processed. Other routines
' create temporary item rows on demand, read a configuration value and assign a print order to
' temp_fatura rows.
Imports Modulos

Partial Module modImpressaoFatD
    ''' <summary>
    ''' Checks whether temp_item_fatura already holds any row for this invoice number and period,
    ''' and calls a stored procedure to build the rows only when none exist, so repeated calls do
    ''' not duplicate them.
    ''' </summary>
    Private Sub VerificaCriaTempItemFatura(adblNumNf As Double, astrMesAno As String, astrTipoNf As String)
        Dim strSQL As String = ""
        Dim RSRec As New ADODB.Recordset

        strSQL = strSQL & "SELECT * "
        strSQL &= "  FROM " & classPrincipal.strBD_FatWin & ".`temp_item_fatura` "
        strSQL &= " WHERE `temp_item_fatura`.`numnf`  = " & adblNumNf
        strSQL &= "   AND `temp_item_fatura`.`mesano` = '" & EscapaSQL(astrMesAno) & "' "

        ' Only existence matters, so at most one row is fetched.
        strSQL &= " LIMIT 0, 1"

        classMySQL.Consultar(strSQL, RSRec, True, True)
        With RSRec
            If .RecordCount = 0 Then
                ' Only the exact value "nf" selects criaitensfatura; any other type string goes to
                ' criaitensfaturatrans.
                If astrTipoNf = "nf" Then
                    strSQL = "CALL " & classPrincipal.strBD_FatWin & ".criaitensfatura(" & adblNumNf & ",'" & EscapaSQL(astrMesAno) & "')"
                Else
                    strSQL = "CALL " & classPrincipal.strBD_FatWin & ".criaitensfaturatrans(" & adblNumNf & ",'" & EscapaSQL(astrMesAno) & "')"
                End If
                classMySQL.Executar(strSQL, True, True, 0)
            End If
            .Close()
        End With

    End Sub

    ''' <summary>
    ''' Returns the config value stored under the given parameter name as text, or "-1" when the
    ''' query fails or the name does not match exactly one row.
    ''' </summary>
    Public Function LeConfigFatD(par As String) As String
        Dim strSQL As String = ""
        Dim RSRec As New ADODB.Recordset

        strSQL = "SELECT `valorpar` "
        strSQL &= "FROM " & classPrincipal.strBD_FatWin & ".`config` "
        strSQL &= "WHERE `nomepar` = '" & EscapaSQL(par) & "' "
        If classMySQL.Consultar(strSQL, RSRec, True, True) Then
            ' A duplicated parameter name is treated the same as a missing one and also yields
            ' "-1".
            If RSRec.RecordCount = 1 Then
                LeConfigFatD = RSRec.Fields("valorpar").Value.ToString
            Else
                LeConfigFatD = "-1"
            End If
        Else
            LeConfigFatD = "-1"
        End If
        ' The state check lets the recordset be closed on every path without calling Close on one
        ' that is not open.
        If RSRec.State = ADODB.ObjectStateEnum.adStateOpen Then RSRec.Close()
    End Function

    ''' <summary>
    ''' Loads the invoice rows from the table named by astrTipoNf and parses each row's itensserv
    ''' string whose itensimp is empty. For each one, it fills amfgAux with recognised items and
    ''' then writes a value into itensimp.
    ''' </summary>
    Public Sub ArrumaItensImp(adblNumNf As Double, _
                              astrMesAno As String, _
                              astrTipoNf As String, _
                              aintTipo As Integer, _
                              amfgAux As ListView)
        Dim strSQL As String = ""
        Dim vitens As String
        Dim vitensimp As String
        Dim i As Long

        Dim RSRec As New ADODB.Recordset

        strSQL = ""
        strSQL &= "SELECT `fatura`.`numnf`, `fatura`.`mesano`, `fatura`.`itensserv`, `fatura`.`itensimp` "
        ' When gstrEmpresa_Modelo2 is "S", the period is matched on the numeric mesano_ref column
        ' instead of the mesano text.
        If gstrEmpresa_Modelo2 = "S" Then
            strSQL &= ",`fatura`.`mesano_ref` "
        End If
        strSQL &= "  FROM " & classPrincipal.strBD_FatWin & "." & astrTipoNf & " as `fatura` "
        strSQL &= " WHERE `fatura`.`numnf`  = " & adblNumNf & " "
        If gstrEmpresa_Modelo2 = "S" Then
            ' The number is built as year then month from the last four and first two characters
            ' of astrMesAno, e.g. "03/2024" gives 202403.
            strSQL &= "   AND `fatura`.`mesano_ref` = " & CLng(Microsoft.VisualBasic.Right(astrMesAno, 4) & Microsoft.VisualBasic.Left(astrMesAno, 2)) & " "
        Else
            strSQL &= "   AND `fatura`.`mesano` = '" & EscapaSQL(astrMesAno) & "' "
        End If
        ' With aintTipo = 1, only invoices not yet processed are returned.
        If aintTipo = 1 Then
            strSQL &= "   AND (`fatura`.`itensimp` is null or `fatura`.`itensimp` ='') "
        End If

        classMySQL.Consultar(strSQL, RSRec, True, True)
        If RSRec.RecordCount > 0 Then
            'Carrega Itens Serviço
            Do While Not RSRec.EOF

                ' The list is cleared for every record, so after the loop it holds only the items
                ' of the last record that was parsed.
                amfgAux.Clear()

                vitens = Trim(IIf(IsDBNull(RSRec.Fields("itensserv").Value), "", RSRec.Fields("itensserv").Value))
                vitensimp = Trim(IIf(IsDBNull(RSRec.Fields("itensimp").Value), "", RSRec.Fields("itensimp").Value))

                ' A non-empty itensimp means the record was already processed, and it is skipped
                ' without changing the list.
                If vitensimp = "" Then
                    With amfgAux
                        For i = 1 To Len(vitens)
                            ' BuscaCodItem sets codserv, VlrCodServ and RefCodServ for the item
                            ' starting at position i. Because the prefixes tested below are all
                            ' distinct, an item matches at most one test and gets one row whose
                            ' label 01–11 gives its category. Unmatched items are skipped.
                            BuscaCodItem(i, vitens)

                            'Verifica se é um dos itens obrigatórios
                            If Mid(codserv, 1, 9) = "030202009" Then
                                'Aqui é igual gar100
                                amfgAux.Items.Add("01 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                ' BuscaCodItem stored the value with a dot, which is turned back
                                ' into a comma before the "Standard" format applies two decimals.
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0302020012" Then
                                'Aqui é igual oilt100
                                amfgAux.Items.Add("02 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0302020029" Then
                                'Aqui é igual gar500
                                amfgAux.Items.Add("03 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0302020030" Then
                                'Aqui é igual Tel pre 0800
                                amfgAux.Items.Add("04 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0302030014" Then
                                'Aqui é igual HExtra15
                                amfgAux.Items.Add("05 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            'Banco
                            If Mid(codserv, 1, 4) = "9030" Then
                                ' These four-character prefixes all begin with 9, so they cannot
                                ' collide with the 03-prefixed codes tested above.
                                amfgAux.Items.Add("06 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 4) = "9040" Then
                                amfgAux.Items.Add("07 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 4) = "9070" Then
                                amfgAux.Items.Add("08 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 4) = "9080" Then
                                amfgAux.Items.Add("09 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0301000003" Then
                                'Aposentado
                                amfgAux.Items.Add("10 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            If Mid(codserv, 1, 10) = "0302070005" Then
                                'Bonificacao
                                amfgAux.Items.Add("11 - " & codserv)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ",", 1), "Standard"))
                            End If

                            'Avança para o próximo item (após o ";")
                            i = InStr(InStr(CInt(i), vitens, "?"), vitens, ";")
                            ' i jumps to the ";" ending the current item, and the For's Next adds
                            ' one, landing on the next item's first character. In
                            ' "0302020012?15,50$3;9030?2,00;", i goes 1 → 19 → 20, then 29 → 30,
                            ' which exceeds the length and ends the loop.
                            If i = 0 Then Exit For

                        Next
                    End With
                    ' Writing a non-empty itensImp, with the same period filter as the SELECT,
                    ' keeps this invoice out of later aintTipo = 1 calls.
                    strSQL = ""
                    strSQL &= "UPDATE " & classPrincipal.strBD_FatWin & "." & astrTipoNf & " "
                    strSQL &= "   SET itensImp = ""teste"""
                    strSQL &= " WHERE numnf = " & adblNumNf & " "
                    If gstrEmpresa_Modelo2 = "S" Then
                        strSQL &= "   AND mesano_ref = " & CLng(Microsoft.VisualBasic.Right(astrMesAno, 4) & Microsoft.VisualBasic.Left(astrMesAno, 2)) & " "
                    Else
                        strSQL &= "   AND mesano = """ & EscapaSQL(astrMesAno) & """ "
                    End If

                    classMySQL.Executar(strSQL, True, True, 0)

                End If

                RSRec.MoveNext()
            Loop

        End If

        If RSRec.State = ADODB.ObjectStateEnum.adStateOpen Then
            RSRec.Close()
        End If

    End Sub
    ''' <summary>
    ''' Parses one item of the form code?value[$ref]; starting at position i. The code, the value
    ''' with its decimal comma changed to a dot, and any reference go into codserv, VlrCodServ and
    ''' RefCodServ. For "0302020012?15,50$3;" at i = 1, "?" is at 11 and "$" at 17, giving code
    ''' "0302020012", value "15.50" and reference "3".
    ''' </summary>
    Public Sub BuscaCodItem(i As Integer, itemNF As String)
        ' Cleared first so a reference from the previous item does not carry over to one that has
        ' none.
        RefCodServ = ""

        Dim vpospontov As Integer
        Dim vposVirgulaAux As Long
        Dim vtamCod As Long
        Dim vtamVlr As Long
        Dim vtamRef As Long

        vpospontov = InStr(i, itemNF, "?")
        vposVirgulaAux = InStr(vpospontov, itemNF, ";")

        'Caso tenha referência ($)
        Dim vposRef As Long
        vposRef = InStr(vpospontov, itemNF, "$")
        ' The "$" search runs to the end of the string, so a "$" found after this item's ";"
        ' belongs to a later item and is ignored.
        If vposVirgulaAux > vposRef And vposRef > 0 Then
            'tem ref
            RefCodServ = Mid(itemNF, vposRef + 1, vposVirgulaAux - vposRef - 1)
        End If

        vtamCod = vpospontov - i
        vtamVlr = vposVirgulaAux - vpospontov - 1
        vtamRef = vposRef - vpospontov - 1
        ' With no "$" anywhere, vposRef is 0 and the length comes out negative, so the full value
        ' length is used instead.
        If vtamRef <= 0 Then vtamRef = vtamVlr

        codserv = Mid(itemNF, i, vtamCod)
        ' The shorter of the two lengths stops the value at "$" when there is a reference and at
        ' ";" otherwise. In the example above, 5 is chosen over 7.
        VlrCodServ = Mid(itemNF, vpospontov + 1, IIf(vtamVlr <= vtamRef, vtamVlr, vtamRef))
        VlrCodServ = Replace(VlrCodServ, ",", ".", 1)

    End Sub
    ''' <summary>
    ''' Returns the description stored for a code in the codigos table, falling back to the code
    ''' itself when no row exists or the description is null.
    ''' </summary>
    Function codTodescri(astrCod As String) As String
        Dim strSQL As String
        Dim RSRec As New ADODB.Recordset

        strSQL = "SELECT descri FROM " & classPrincipal.strBD_FatWin & ".codigos WHERE num='" & EscapaSQL(astrCod) & "'"
        classMySQL.Consultar(strSQL, RSRec, True, True)

        With RSRec
            If .RecordCount > 0 Then
                codTodescri = IIf(IsDBNull(.Fields("descri").Value), astrCod, .Fields("descri").Value)
            Else
                codTodescri = astrCod
            End If
            .Close()
        End With
        RSRec = Nothing
    End Function
    ''' <summary>
    ''' Numbers this machine's temp_fatura rows in ordimp after sorting them by bank and route. The
    ''' first half gets odd numbers and the rest get even numbers, so ordering by ordimp interleaves
    ''' the two halves.
    ''' </summary>
    Private Sub AjustaOrdem()
        Dim strSQL As String
        Dim RSRec As New ADODB.Recordset

        Dim vnumregs As Integer
        Dim vprim As Integer
        Dim vult As Integer
        Dim vmeio As Integer
        Dim vcont As Integer
        Dim vordimp As Integer

        strSQL = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE TRIM(nomemaquina) = """ & EscapaSQL(Trim(nomeMaquina)) & """ ORDER BY banco_fatur, LEFT(rota,4) ASC, RIGHT(rota,4) ASC"
        classMySQL.Consultar(strSQL, RSRec, True, True)
        If RSRec.RecordCount > 0 Then
            vnumregs = RSRec.RecordCount
            vprim = 1
            ' For 5 rows, vult = 2 and vmeio = 3, so the rows receive 1, 3, 2, 4, 6. A single row
            ' gets 2, because vmeio is then 1.
            vult = vnumregs \ 2
            vmeio = vult + 1

            vordimp = vprim

            vcont = vprim
            Do While Not RSRec.EOF
                ' At the midpoint the numbering restarts at 2 and continues in steps of 2 through
                ' the even numbers.
                If vcont = vmeio Then
                    vordimp = 2
                End If
                strSQL = "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura SET " & _
                                       "  ordimp = " & vordimp & _
                                       " WHERE numnf = " & RSRec.Fields("numnf").Value & " " & _
                                       " AND mesano =  '" & RSRec.Fields("mesano").Value & "'"
                classMySQL.Executar(strSQL, True, True, 0)
                vcont += 1
                vordimp += 2
                RSRec.MoveNext()
            Loop

        End If
        If RSRec.State = ADODB.ObjectStateEnum.adStateOpen Then RSRec.Close()
        RSRec = Nothing

    End Sub

    ''' <summary>
    ''' Backslashes are escaped first so the backslashes added for quotes are not doubled again.
    ''' Double quotes are escaped too because some statements here quote values with them, and
    ''' Nothing becomes an empty string.
    ''' </summary>
    Private Function EscapaSQL(valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function
End Module
