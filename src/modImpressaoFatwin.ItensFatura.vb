' Builds the printable item breakdown of an invoice, plus helper data, in the FatWin database.
' ArrumaItensImp reads each invoice row's packed itensserv text and walks it entry by entry with
' BuscaCodItem. BuscaCodItem leaves its results in the module fields codserv, VlrCodServ and
' RefCodServ. ArrumaItensImp then fills the caller's ListView with numbered category rows,
' described through codTodescri, and stamps the row's itensImp column. Text values go into SQL
' through TextoSQLEntreAspas and the caller-supplied table name through IdentificadorSQL.
' VerificaCriaTempItemFatura, LeConfig and AjustaOrdem are separate helpers for the temporary item
' table, configuration lookup and print ordering of temp_fatura.
Imports Modulos

Partial Module modImpressaoFatwin
    ''' <summary>
    ''' Machine name whose temp_fatura rows AjustaOrdem renumbers; both it and the column are
    ''' trimmed before comparing.
    ''' </summary>
    Public nomeMaquina As String
    ''' <summary>
    ''' Output of BuscaCodItem: the service code of the last parsed entry, read right after each
    ''' call by the category Select blocks in ArrumaItensImp.
    ''' </summary>
    Public codserv As String
    ''' <summary>
    ''' Value of the last parsed entry with commas turned into dots; ArrumaItensImp turns them back
    ''' into commas before formatting.
    ''' </summary>
    Public VlrCodServ As String
    ''' <summary>
    ''' Text between '$' and ';' of the last parsed entry; BuscaCodItem resets it to empty on every
    ''' call, so an entry without '$' never inherits the previous entry's reference.
    ''' </summary>
    Public RefCodServ As String

#Region "Rotinas Internas (Private)"
    ''' <summary>
    ''' Ensures temp_item_fatura has items for the invoice and month. When no row exists it calls
    ''' criaitensfatura for type "nf" and criaitensfaturatrans for any other type. When a row exists
    ''' nothing runs, so repeated calls don't create the items again.
    ''' </summary>
    Private Sub VerificaCriaTempItemFatura(ByVal adblNumNf As Double, ByVal astrMesAno As String, ByVal astrTipoNf As String)
        Dim strSQL As String = ""
        Dim rst As New ADODB.Recordset

        strSQL = strSQL & "SELECT * "
        strSQL = strSQL & "  FROM " & classPrincipal.strBD_FatWin & ".`temp_item_fatura` "
        strSQL = strSQL & " WHERE `temp_item_fatura`.`numnf`  = " & adblNumNf
        strSQL = strSQL & "   AND `temp_item_fatura`.`mesano` = " & TextoSQLEntreAspas(astrMesAno) & " "
        ' Only existence matters, so one row is enough.
        strSQL = strSQL & " LIMIT 0, 1"
        classMySQL.Consultar(strSQL, rst)
        With rst
            If .RecordCount = 0 Then
                If astrTipoNf = "nf" Then
                    strSQL = "CALL " & classPrincipal.strBD_FatWin & ".criaitensfatura(" & CStr(adblNumNf) & "," & TextoSQLEntreAspas(astrMesAno) & ")"
                Else
                    strSQL = "CALL " & classPrincipal.strBD_FatWin & ".criaitensfaturatrans(" & CStr(adblNumNf) & "," & TextoSQLEntreAspas(astrMesAno) & ")"
                End If
                classMySQL.Executar(strSQL)
            End If
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Builds a quoted MySQL string literal by doubling backslashes and single quotes, so embedded
    ''' quotes stay inside the literal. Example: O'Neil\x becomes 'O''Neil\\x'.
    ''' </summary>
    Private Function TextoSQLEntreAspas(ByVal valor As String) As String
        Return "'" & Replace(Replace(valor, "\", "\\"), "'", "''") & "'"
    End Function
    ''' <summary>
    ''' Wraps a name in backticks and doubles any backtick inside, so a name such as the invoice
    ''' type is read as one identifier.
    ''' </summary>
    Private Function IdentificadorSQL(ByVal nome As String) As String
        Return "`" & Replace(nome, "`", "``") & "`"
    End Function
    ''' <summary>
    ''' Returns valor of the configuracoes row named par. It returns "-1" when the query fails or
    ''' when zero or several rows match, so a stored "-1" can't be told apart from a missing
    ''' setting.
    ''' </summary>
    Public Function LeConfig(ByVal par As String) As String
        Dim rst As New ADODB.Recordset
        Dim strSql As String = ""

        strSql = "SELECT `valor` "
        strSql = strSql & "FROM " & classPrincipal.strBD_FatWin & ".`configuracoes` "
        strSql = strSql & "WHERE `nome` = " & TextoSQLEntreAspas(par) & " "
        If classMySQL.Consultar(strSql, rst) Then
            If rst.RecordCount = 1 Then
                LeConfig = rst.Fields("valor").Value.ToString
            Else
                LeConfig = "-1"
            End If
        Else
            LeConfig = "-1"
        End If
        ' The recordset is closed only if it is open, which covers a query that never opened it.
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
    End Function
    ''' <summary>
    ''' Lists the categorized items of each invoice row in table astrTipoNf that matches the number
    ''' and month and has an empty itensimp. With aintTipo = 1 the query itself skips rows already
    ''' stamped. Otherwise those rows are fetched but left unlisted and unchanged.
    ''' </summary>
    Public Sub ArrumaItensImp(ByVal adblNumNf As Double, ByVal astrMesAno As String, ByVal astrTipoNf As String, ByVal aintTipo As Integer, ByVal amfgAux As ListView)
        Dim strSQL As String = ""
        Dim strItensserv As String
        Dim strItensImp As String
        Dim i As Long
        Dim rst As New ADODB.Recordset

        strSQL = ""
        strSQL = strSQL & "SELECT `fatura`.`numnf`, `fatura`.`mesano`, `fatura`.`itensserv`, `fatura`.`itensimp` "
        ' With gstrEmpresa_Modelo2 = "S", the month filter uses the numeric mesano_ref column
        ' instead of the text mesano.
        If gstrEmpresa_Modelo2 = "S" Then
            strSQL = strSQL & ",`fatura`.`mesano_ref` "
        End If
        strSQL = strSQL & "  FROM " & classPrincipal.strBD_FatWin & "." & IdentificadorSQL(astrTipoNf) & " as `fatura` "
        strSQL = strSQL & " WHERE `fatura`.`numnf`  = " & CStr(adblNumNf) & " "
        If gstrEmpresa_Modelo2 = "S" Then
            ' astrMesAno is rearranged year first: "032024" gives "2024" & "03" = 202403. CType
            ' throws if the result isn't numeric.
            strSQL = strSQL & "   AND `fatura`.`mesano_ref` = " & CType((Right(astrMesAno, 4) & Left(astrMesAno, 2)), Long) & " "
        Else
            strSQL = strSQL & "   AND `fatura`.`mesano` = " & TextoSQLEntreAspas(astrMesAno) & " "
        End If
        If aintTipo = 1 Then
            strSQL = strSQL & "   AND (`fatura`.`itensimp` is null or `fatura`.`itensimp` ='') "
        End If
        classMySQL.Consultar(strSQL, rst)
        If rst.RecordCount > 0 Then
            Do While Not rst.EOF
                ' The list is cleared for every fetched row, so after the loop it shows only what
                ' the last fetched row produced.
                amfgAux.Clear()
                strItensserv = Trim(CType(IIf(IsDBNull(rst.Fields("itensserv").Value), "", rst.Fields("itensserv").Value), String))
                strItensImp = Trim(CType(IIf(IsDBNull(rst.Fields("itensimp").Value), "", rst.Fields("itensimp").Value), String))
                If strItensImp = "" Then
                    With amfgAux
                        ' Len is read once. Inside the loop, i is moved to the ';' that ends the
                        ' current entry, and Next i steps to the first character of the next
                        ' entry.
                        For i = 1 To Len(strItensserv)
                            ' Parses the entry starting at i into codserv, VlrCodServ and
                            ' RefCodServ; the Select blocks below depend on this call having set
                            ' those fields.
                            BuscaCodItem(i, strItensserv)
                            ' Entries have the form code?value$ref; and the $ref part is optional.
                            ' When no ';' follows the '?', the position is 0 and parsing stops.
                            i = InStr(InStr(CInt(i), strItensserv, "?"), strItensserv, ";")
                            If i = 0 Then Exit For
                            ' A code lands in at most one category, because the prefixes tested
                            ' across the four Select blocks don't overlap; codes that match none
                            ' are not listed. Each listed item carries its number and code, then
                            ' description, reference and value sub-items.
                            Select Case Mid(codserv, 1, 9)
                                Case "030202009"
                                    ' ICMS conforme Anexo II DF (CT-15)
                                    ' Detalhamento das Prestações de Serviços submetidas à Tributação pelo ICMS 
                                    ' Base de Cálculo Integral 
                                    amfgAux.Items.Add("01 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    ' VlrCodServ holds dots, so they become commas again before
                                    ' Format applies the "Standard" style.
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))

                            End Select
                            ' ICMS conforme Anexo II DF (CT-15)
                            Select Case Left(codserv, 10)
                                Case "0302020012"
                                    ' Detalhamento das Prestações de Serviços submetidas à Tributação pelo ICMS
                                    ' Súb. Tributária 
                                    amfgAux.Items.Add("02 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "0302020029"
                                    ' Detalhamento das Prestações de Serviços submetidas à Tributação pelo ICMS,
                                    ' Isentas não Tributadas ou não Sujeita à Substituição Tributária ICMS - Operações não Alcançadas 
                                    amfgAux.Items.Add("03 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "0302020030"
                                    ' Detalhamento das Prestações de Serviços submetidas à Tributação:
                                    ' pelo ICMS, Isentas não Tributadas ou não Sujeitas ao Substituição Tributária 
                                    amfgAux.Items.Add("04 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "0302030014"
                                    ' Detalhamento das Prestações de Serviços NÃO Abrangidas pelo ICMS 
                                    amfgAux.Items.Add("05 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                            End Select
                            ' Only the first four characters decide these categories, so any code
                            ' starting with 9030, 9040, 9070 or 9080 is listed here.
                            Select Case Left(codserv, 4)
                                Case "9030"
                                    ' Detalhamento dos RECEBIMENTOS POR CONTA DE TERCEIROS 
                                    amfgAux.Items.Add("06 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "9040"
                                    ' Detalhamento dos ABONOS Á FATURA DE CRÉDITO 
                                    amfgAux.Items.Add("07 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "9070"
                                    ' Detalhamento dos OUTROS DÉBITOS 
                                    amfgAux.Items.Add("08 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "9080"
                                    ' Detalhamento dos OUTROS CRÉDITOS 
                                    amfgAux.Items.Add("09 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                            End Select
                            Select Case Left(codserv, 10)
                                Case "0301000003"
                                    ' Detalhamento das ANTECIPAÇõES FORNECIDAS (CT-15) 
                                    amfgAux.Items.Add("10 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                                Case "0302070005"
                                    ' Detalhamento das ANTECIPAÇõES FORNECIDAS (CT-15) 
                                    amfgAux.Items.Add("11 - " & codserv)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(codTodescri(codserv))
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(RefCodServ)
                                    amfgAux.Items(amfgAux.Items.Count - 1).SubItems.Add(Format(Replace(VlrCodServ, ".", ","), "Standard"))
                            End Select

                        Next i
                    End With
                    ' Stamps itensImp so the row no longer has an empty itensimp, and a later call
                    ' with aintTipo = 1 won't select it. The WHERE repeats the number and month
                    ' filter, so every row sharing them is stamped.
                    strSQL = ""
                    strSQL = strSQL & "UPDATE " & classPrincipal.strBD_FatWin & "." & IdentificadorSQL(CStr(astrTipoNf)) & " "
                    strSQL = strSQL & "   SET itensImp = " & """teste"""
                    strSQL = strSQL & " WHERE numnf = " & adblNumNf & " "
                    If gstrEmpresa_Modelo2 = "S" Then
                        strSQL = strSQL & "   AND mesano_ref = " & CType((Right(astrMesAno, 4) & Left(astrMesAno, 2)), Long) & " "
                    Else
                        strSQL = strSQL & "   AND mesano = " & TextoSQLEntreAspas(astrMesAno) & " "
                    End If
                    classMySQL.Executar(strSQL)
                End If
                rst.MoveNext()
            Loop
        End If
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
    End Sub
    ''' <summary>
    ''' Parses one entry of the packed item text starting at position i. Example with
    ''' "0302030014?12,50$ABC;" and i = 1: '?' is at 11, '$' at 17 and ';' at 21. That gives codserv
    ''' = "0302030014", RefCodServ = "ABC" and VlrCodServ = "12.50".
    ''' </summary>
    Public Sub BuscaCodItem(ByVal i As Integer, ByVal itemNF As String)
        '---------------------------------------------------------------
        Dim PosPonto As Integer
        Dim PosPV1 As Long
        Dim PosPV2 As Long
        Dim TamString As Long
        Dim TamVlr As Long
        Dim TamVlrSTrib As Long
        Dim PosProx As Long
        '---------------------------------------------------------------

        RefCodServ = ""
        PosPonto = InStr(i, itemNF, "?")
        PosPV1 = InStr(PosPonto, itemNF, ";")
        PosPV2 = InStr(PosPonto, itemNF, "$")
        ' A '$' counts only when it comes before this entry's ';'. A '$' from a later entry lies
        ' past PosPV1 and is ignored.
        If PosPV1 > PosPV2 And PosPV2 > 0 Then
            RefCodServ = Mid(itemNF, PosPV2 + 1, PosPV1 - PosPV2 - 1)
        End If
        TamString = PosPonto - i
        TamVlr = PosPV1 - PosPonto - 1
        TamVlrSTrib = PosPV2 - PosPonto - 1
        ' With no '$' at all, PosPV2 is 0 and TamVlrSTrib negative, so the value length falls back
        ' to the distance to ';'.
        If TamVlrSTrib <= 0 Then
            TamVlrSTrib = TamVlr
        End If
        codserv = Mid(itemNF, i, TamString)
        ' The shorter span is taken, so the value ends at '$' when '$' precedes ';', otherwise at
        ' ';'.
        VlrCodServ = Mid(itemNF, PosPonto + 1, IIf(TamVlr <= TamVlrSTrib, TamVlr, TamVlrSTrib))
        VlrCodServ = Replace(VlrCodServ, ",", ".")
        PosProx = PosPV1
        '---------------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Returns the description of code astrCod from codigos. It returns the code itself when no row
    ''' matches or descri is NULL, and uses the first row returned when several match.
    ''' </summary>
    Public Function codTodescri(ByVal astrCod As String) As String
        '---------------------------------------------------------------
        Dim sTexto As String
        Dim rst As New ADODB.Recordset
        '---------------------------------------------------------------

        sTexto = "SELECT descri "
        sTexto = sTexto & "FROM " & classPrincipal.strBD_FatWin & ".codigos "
        sTexto = sTexto & "WHERE num=" & TextoSQLEntreAspas(astrCod)
        classMySQL.Consultar(sTexto, rst)
        With rst
            If .RecordCount > 0 Then
                codTodescri = CType(IIf(IsDBNull(.Fields("descri").Value), astrCod, .Fields("descri").Value), String)
            Else
                codTodescri = astrCod
            End If
            .Close()
        End With
        rst = Nothing
        '---------------------------------------------------------------
    End Function
    ''' <summary>
    ''' Renumbers ordimp on this machine's temp_fatura rows. The first half, in bank and route
    ''' order, gets odd numbers and the rest get even numbers, so sorting by ordimp interleaves the
    ''' two halves.
    ''' </summary>
    Private Sub AjustaOrdem()
        Dim rst As New ADODB.Recordset
        Dim strSQL As String
        Dim lngAux As Integer
        Dim lngMeio As Integer
        Dim lngAtual As Integer
        Dim lngQuantReg As Integer
        Dim lngcont As Integer

        ' Within each banco_fatur, rows sort by the first four characters of rota, then by its
        ' last four.
        strSQL = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE TRIM(nomemaquina) = " & TextoSQLEntreAspas(Trim(nomeMaquina)) & " ORDER BY banco_fatur, LEFT(rota,4) ASC, RIGHT(rota,4) ASC"
        classMySQL.Consultar(strSQL, rst)

        If rst.RecordCount > 0 Then
            lngQuantReg = rst.RecordCount
            lngAux = 1
            ' Even numbering starts at record count \ 2 + 1. With five rows lngMeio = 3, so ordimp
            ' becomes 1, 3, 2, 4, 6, and sorting gives rows 1, 3, 2, 4, 5. With a single row
            ' lngMeio is 1, so that row gets 2.
            lngMeio = lngQuantReg \ 2
            lngMeio = lngMeio + 1
            lngAtual = lngAux
            lngcont = lngAux
            Do While Not rst.EOF
                ' The reset to 2 happens once, when the counter reaches the middle record; after
                ' it, +2 steps keep the numbers even.
                If lngcont = lngMeio Then lngAtual = 2
                strSQL = "UPDATE " & classPrincipal.strBD_FatWin & ".temp_fatura SET " & "  ordimp = " & lngAtual & _
                " WHERE numnf = " & rst.Fields("numnf").Value & " " & _
                " AND mesano =  " & TextoSQLEntreAspas(Convert.ToString(rst.Fields("mesano").Value))

                classMySQL.Executar(strSQL)
                lngcont = lngcont + 1
                lngAtual = lngAtual + 2
                rst.MoveNext()
            Loop
        End If
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
        rst = Nothing
    End Sub
#End Region
End Module
