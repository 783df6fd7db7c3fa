' Builds the bank barcode and its check digits for utility bills, reads values out of the encoded
' service-item text stored on each bill, and handles consumption history, tariff flag lookups and
' barcode invoice printing against the FatWin database. MontaCodBarras is self-contained apart
' from one configuration read. BuscaVlrItem feeds RefazConsumos, which rebuilds a per-account
' consumption row from the latest bills, while MaiorMenorMediaConsumos reads consumption through
' the database function buscavlritem instead. All database work goes through the shared Consultar
' and Executar helpers with the strBD_FatWin schema prefix, and ImprimirFaturaBarra stages rows in
' a temp table keyed by machine name before binding them to a Crystal report.
Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL

Partial Module modImpressaoFatwin

    ''' <summary>
    ''' Returns a 44-digit barcode in astrCodBarras and, in astrDvCodBarras, four modulo-10 digits,
    ''' one for each 11-digit block of that barcode; the DAC steps below assume the fields assembled
    ''' before the general DAC add up to exactly 43 characters.
    ''' </summary>
    Public Sub MontaCodBarras(adblNumNf As Double, astrMesAno As String, adblValor As Double, astrZona As String, astrLivro As String, astrConta As String, ByRef astrCodBarras As String, ByRef astrDvCodBarras As String)
        Dim strCodBanco As String
        Dim strValorTotal As String
        Dim strCodBarDeb As String
        Dim strZona As String
        Dim strLivro As String
        Dim strConta As String
        Dim strMesAno As String
        Dim strBarra As String
        Dim strDV As String
        Dim intSoma As Integer
        Dim intResto As Integer
        Dim intPeso As Integer
        Dim intDac As Integer
        Dim intI As Integer
        Dim lngI As Integer
        Dim lngJ As Integer
        Dim lngPeso As Integer
        Dim L As Integer
        Dim strNumNf As String
        Dim strDac(4) As String
        Dim strSoma(4) As Integer

        strCodBanco = LeConfig("EMPRESA_CODBARRA_FEBRABAN")
        ' The amount is taken in cents, e.g. 123.45 becomes 12345, and Left$ caps the formatted
        ' text at 11 characters.
        strValorTotal = Left$(Formatar(Trim(adblValor * 100), "###########", True), 11)
        strZona = Left$(Formatar(Trim(astrZona), "###", True), 3)
        strLivro = Left$(Formatar(Trim(astrLivro), "##", True), 2)
        ' "03/2024" becomes "032024", so the slices below read the month from the first two
        ' characters and the year from the last two or four.
        strMesAno = Replace(astrMesAno, "/", "")
        ' Other companies get a field of the 5-digit bill number plus two mod-11 check digits and
        ' a 6-digit MMYYYY; EFLUL uses the bill number as formatted by Formatar and a 4-digit
        ' MMYY.
        If gstrEmpresa_Sigla <> "EFLUL" Then
            ' Calcula DV do numero da nota da Fatwin
            strNumNf = Left$(strMesAno, 2) & Right$(strMesAno, 2) & Format(Trim(adblNumNf), "00000")
            ' The base is month, two-digit year and five-digit bill number, e.g. "03/2024" with
            ' bill 123 gives "032400123"; the loop runs twice, for 9 and then 10 digits.
            lngJ = 9                                    ' primeiro digito é o mês
            Do
                intSoma = 0
                ' The weight wraps from 9 back to 1 before each increment, so the first pass
                ' weighs the 9 digits 9,2,3,...,9 and the second pass, which includes the new
                ' check digit, weighs 8,9,2,...,9.
                intPeso = IIf(lngJ = 9, 8, 7)
                For lngI = 1 To lngJ
                    intPeso = intPeso + 1
                    intSoma = intSoma + (Mid$(strNumNf, lngI, 1) * intPeso)
                    If intPeso >= 9 Then
                        intPeso = 1
                    End If
                Next lngI
                ' Remainder mod 11 done by hand: for "032400123" the weighted sum is 78, giving 1,
                ' so the base becomes "0324001231" before the second pass.
                intSoma = intSoma - (intSoma \ 11) * 11
                ' A remainder of 10 or 0 becomes 0, so each check digit stays a single character.
                If intSoma >= 10 Or intSoma <= 0 Then
                    intSoma = 0
                End If
                strNumNf = strNumNf & intSoma
                lngJ = lngJ + 1
            Loop Until lngJ > 10
            ' Drops the four month/year characters, leaving the bill number and both check digits
            ' as 7 characters.
            strDV = Left$(Format(Mid$(strNumNf, 5), "0000000"), 7)
            ' A literal "4" is appended to the account before it is formatted to 7 characters.
            strConta = Left$(Formatar(Trim(astrConta & "4"), "#######", True), 7)
            ' Month/year becomes MMYYYY, e.g. "032024".
            strMesAno = Left$(strMesAno, 2) & Right$(strMesAno, 4)
        Else
            strDV = Left$(Formatar(Trim(adblNumNf), "#########", True), 11)
            strMesAno = Left$(strMesAno, 2) & Right$(strMesAno, 2)
            strConta = Left$(Formatar(Trim(astrConta), "#######", True), 7)
        End If
        ' Field order: fixed prefix, amount, bank code from configuration, bill/check field,
        ' month/year, zone, book, account; the general DAC goes in after the third character
        ' below.
        strCodBarDeb = "836" & strValorTotal & strCodBanco & strDV & strMesAno & strZona & strLivro & strConta

        ' codigo pré-definido fornecido
        strDac(0) = strCodBarDeb

        ' calcula os DAC´s
        intI = 1
        ' Pass 0 computes the general DAC over all 43 characters and inserts it as character 4;
        ' passes 1 to 4 then see 44 characters and take the 11-character blocks starting at 1, 12,
        ' 23 and 34, because intI is reset to 0 after pass 0 and grows by 10 per pass.
        For L = 0 To 4
            strBarra = ""
            lngI = L + intI
            lngJ = Len(strDac(0))

            ' Copying the block into strDac(L) keeps strDac(0) whole for the later passes; pass 0
            ' skips this and reads strDac(0) directly.
            If lngJ = 44 Then
                strDac(L) = Mid(strDac(0), lngI, 11)
                lngI = 1
                lngJ = 11
            End If

            Do Until lngI > lngJ
                ' Odd positions are doubled and even ones kept, and results are concatenated as
                ' text, so a doubled 7 contributes "14".
                If (lngI Mod 2) = 0 Then
                    strBarra = strBarra & Mid(strDac(L), lngI, 1)
                Else
                    strBarra = strBarra & (Mid(strDac(L), lngI, 1) * 2)
                End If
                lngI = lngI + 1
            Loop
            lngPeso = 0
            ' Adds the digits of that text one by one, so "14" counts as 1 + 4 = 5.
            For intPeso = 1 To Len(strBarra)
                lngPeso = lngPeso + Mid(strBarra, intPeso, 1)
            Next

            ' dac modulo 10

            strSoma(L) = lngPeso Mod 10
            ' Modulo-10 complement: a digit sum of 37 gives 7 and then 3; a sum of 40 gives 0,
            ' then 10, which the next check turns into 0.
            strSoma(L) = 10 - strSoma(L)
            If strSoma(L) >= 10 Then
                strSoma(L) = 0
            End If

            intI = intI + 10
            ' Only pass 0 sees 43 characters, so the general DAC is inserted once and before the
            ' block passes, whose first block must include it.
            If lngJ = 43 Then
                ' dac geral inserido em subst. do dac geral pré-definido

                strDac(0) = Mid(strDac(0), 1, 3) & strSoma(L) & Mid(strDac(0), 4)
                intI = 0
            End If
        Next
        astrCodBarras = strDac(0)
        ' strSoma(0) is the general DAC already inside the barcode, so only the four block digits
        ' are returned.
        astrDvCodBarras = strSoma(1) & strSoma(2) & strSoma(3) & strSoma(4)
    End Sub

    ' REALIZA A BUSCA POR UM TIPO DE ITEM DE UMA REFERENCIA
    Public Function BuscaRefItem(ByVal astrTexto As String, ByVal astrBusca As String) As String
        ' Scans ";"-terminated entries of the form code?value$text from the first place astrBusca
        ' occurs and returns the text after "$" of an entry whose code starts with astrBusca. A
        ' later match overwrites an earlier one, and a matching entry without "$" resets the
        ' result to an empty string. The scan relies on each entry from the match onward
        ' containing "?" and ending with ";".
        Dim l_int_I As Integer
        Dim l_int_J As Integer
        Dim L_STR_REFITEM As String
        Dim L_STR_TMP As String
        Dim L_STR_TPO As String
        Dim L_INT_VG As Integer
        Dim L_INT_U As Integer
        BuscaRefItem = ""
        l_int_I = 1
        ' BUSCA PRIMEIRA OCORRENCIA DO ITEM
        l_int_I = InStr(l_int_I, astrTexto, astrBusca)
        If l_int_I > 0 Then
            Do Until l_int_I > Len(astrTexto)
                l_int_J = InStr(l_int_I, astrTexto, ";")
                L_STR_TMP = Mid(astrTexto, l_int_I, l_int_J - l_int_I)
                L_INT_VG = InStr(1, L_STR_TMP, "?")
                L_INT_U = InStr(1, L_STR_TMP, "$")
                L_STR_TPO = Left(L_STR_TMP, L_INT_VG - 1)
                If Left(L_STR_TPO, Len(astrBusca)) = astrBusca Then
                    ' PEGA VALOR UNITARIO OU VALOR TOTAL
                    If L_INT_U > 0 Then
                        BuscaRefItem = Mid(L_STR_TMP, L_INT_U + 1, l_int_J - 1 - L_INT_VG)
                    Else
                        BuscaRefItem = ""
                    End If
                End If
                ' Moves past the ";" to the next entry; the loop ends once the position passes the
                ' end of the text.
                l_int_I = l_int_J + 1
            Loop
        End If
        Exit Function
    End Function

    ''' <summary>
    ''' Reads up to the 12 latest bills whose ta has "B" as third character for this unit and
    ''' consumer, widening a maximum and minimum that both start at the current consumption, and
    ''' averages the newest three.
    ''' </summary>
    Private Sub MaiorMenorMediaConsumos(alngUnidId As Long, alngConsId As Long, adblConsumoAtual As Double, ByRef adblMaior As Double, ByRef adblMenor As Double, ByRef adblMedia As Double, ByRef astrMesMa As String, ByRef astrMesMe As String)
        Dim rsMME As New Recordset
        Dim strCmd As String
        Dim dblConsumo As Double
        Dim intC As Integer
        Dim dblTotCon As Double

        adblMaior = adblConsumoAtual
        adblMenor = adblConsumoAtual
        intC = 0 : dblTotCon = 0
        strCmd = ""

        ' The +0 makes MySQL treat the item value returned by buscavlritem as a number.
        strCmd = strCmd & "SELECT " & strBD_FatWin & ".buscavlritem(`nf`.`itensserv`, ""030201008"")+0 consumolido, "
        strCmd = strCmd & "       `nf`.`mesano` "
        strCmd = strCmd & "  FROM " & strBD_FatWin & ".`nf` "
        strCmd = strCmd & " WHERE `nf`.`unid_id` = " & alngUnidId
        strCmd = strCmd & "   AND `nf`.`cons_id` = " & alngConsId
        strCmd = strCmd & "   AND MID(`nf`.`ta`,3,1) = ""B"" "
        ' Sorting on year then month as a number, e.g. "03/2024" becomes 202403, orders bills
        ' chronologically, which sorting the mesano text would not.
        strCmd = strCmd & " ORDER BY CONCAT(RIGHT(`nf`.`mesano`,4),LEFT(`nf`.`mesano`,2))+0 DESC "
        strCmd = strCmd & " LIMIT 0, 12 "

        Call Consultar(strCmd, rsMME, True, True)

        With rsMME
            If .RecordCount > 0 Then
                While Not .EOF
                    ' A null consumption counts as 0 and can therefore lower the minimum.
                    dblConsumo = IIf(String.IsNullOrEmpty(rsMME.Fields("consumolido").Value.ToString), 0, rsMME.Fields("consumolido").Value)
                    If dblConsumo > adblMaior Then adblMaior = dblConsumo
                    If dblConsumo < adblMenor Then adblMenor = dblConsumo
                    intC = intC + 1
                    ' Rows come newest first, so the first three are the three latest bills.
                    If intC <= 3 Then dblTotCon += dblConsumo
                    .MoveNext()
                End While
                ' Only the three most recent bills are summed and divided by how many were summed, so two
                ' bills of 100 and 110 give 105. With no rows, adblMedia keeps the value the caller
                ' passed in.
                adblMedia = modImpressaoFatwin.Arredondar(dblTotCon / Math.Min(intC, 3), 0)
            End If
            If rsMME.State = ADODB.ObjectStateEnum.adStateOpen Then
                rsMME.Close()
            End If
        End With
        rsMME = Nothing
    End Sub

    ' REALIZA ASOMA DAS OCORRENCIAS DE UM TIPO DE ITEM DE UMA REFERENCIA
    Public Function BuscaVlrItem(ByVal astrTexto As String, ByVal astrBusca As String) As Double
        ' Walks the same code?value$text entries as BuscaRefItem but sums the number between "?"
        ' and "$", or up to the entry's end when there is no "$", for each entry whose code starts
        ' with astrBusca. Dots become commas before the implicit conversion to Double, which
        ' assumes a comma decimal separator in the current culture, e.g.
        ' "030201008?12.5$x;030201008?3;" gives 15.5. Codes of 11 or more characters never reach
        ' the summing step and yield 0.
        Dim l_int_I As Integer
        Dim l_int_J As Integer
        Dim L_STR_REFITEM As String
        Dim L_STR_TMP As String
        Dim L_STR_TPO As String
        Dim L_INT_VG As Integer
        Dim L_INT_U As Integer
        Dim L_DBL_VLR As Double
        BuscaVlrItem = 0
        l_int_I = 1
        ' BUSCA PRIMEIRA OCORRENCIA DO ITEM
        l_int_I = InStr(l_int_I, astrTexto, astrBusca)
        If l_int_I > 0 Then
            Do Until l_int_I > Len(astrTexto)
                l_int_J = InStr(l_int_I, astrTexto, ";")
                L_STR_TMP = Trim(Mid(astrTexto, l_int_I, l_int_J - l_int_I))
                L_INT_VG = InStr(1, L_STR_TMP, "?")
                L_INT_U = InStr(1, L_STR_TMP, "$")
                L_STR_TPO = Left(L_STR_TMP, L_INT_VG - 1)
                If Left(L_STR_TPO, Len(astrBusca)) = astrBusca Then
                    '     PEGA VALOR UNITARIO OU VALOR TOTAL
                    If L_INT_U > 0 Then
                        L_DBL_VLR = Replace(Mid$(L_STR_TMP, L_INT_VG + 1, L_INT_U - 1 - L_INT_VG), ".", ",")
                    Else
                        L_DBL_VLR = Replace(Mid$(L_STR_TMP, L_INT_VG + 1, Len(L_STR_TMP) - L_INT_VG), ".", ",")
                    End If
                End If
                '     QUANDO SOMA, TOTALIZA
                If Len(astrBusca) < 11 Then
                    If Left(L_STR_TPO, Len(astrBusca)) = astrBusca Then
                        BuscaVlrItem = BuscaVlrItem + L_DBL_VLR
                    End If
                End If
                l_int_I = l_int_J + 1
            Loop
        End If
        Exit Function
    End Function

    ' Retorna n° arredondado com decimais
    Public Function Arredondar(Num As Double, Optional casas As Integer = 0) As Double

        ' Rounds by formatting Num to casas decimals with FormatNumber and converting that text
        ' back to Double, e.g. 104.4 with 0 places gives 104; the text follows the current
        ' culture's number format.
        Arredondar = FormatNumber(Num, casas)

    End Function

    ''' <summary>
    ''' Rebuilds the account's consumos row: the old row for zone, book, account and unit is
    ''' deleted, then up to 12 latest bills for the consumer fill numbered column sets in one
    ''' INSERT; with no bills the row stays deleted.
    ''' </summary>
    Private Sub RefazConsumos(alngConsId As Long, alngUnidId As Long, astrZona As String, astrLivro As String, astrConta As String)
        Dim rsNFC As New Recordset
        Dim strCmd As String
        Dim lngDias As Long
        Dim datDataAnt As Date
        Dim datDataLei As Date
        Dim strMesAno As String
        Dim datPagamento As Date
        Dim strPagamento As String
        Dim dblValor As Double
        Dim strItensServ As String
        Dim dblLeitura As Double
        Dim strOcorrencia As String
        Dim dblConsumo As Double
        Dim strItemMedia As String
        Dim dblMedia As Double
        Dim intC As Integer

        strCmd = ""
        strCmd = "DELETE "
        strCmd = strCmd & "FROM " & strBD_FatWin & ".`consumos` "
        strCmd = strCmd & "WHERE `zona` = '" & TextoSql(astrZona) & "' "
        strCmd = strCmd & "AND `livro` = '" & TextoSql(astrLivro) & "' "
        strCmd = strCmd & "AND `conta` = '" & TextoSql(astrConta) & "' "
        strCmd = strCmd & "AND `unid_id` = " & alngUnidId & " "

        Call Executar(strCmd, True, True, 0)

        ' Column suffixes count down from 11, so the newest bill fills the columns ending in 11;
        ' with fewer than 12 bills the lowest-numbered sets are left out of the INSERT.
        intC = 11

        strCmd = "SELECT * "
        strCmd = strCmd & "FROM " & strBD_FatWin & ".`nf` "
        strCmd = strCmd & "WHERE `zona` = '" & TextoSql(astrZona) & "' "
        strCmd = strCmd & "AND `livro` = '" & TextoSql(astrLivro) & "' "
        strCmd = strCmd & "AND `conta` = '" & TextoSql(astrConta) & "' "
        strCmd = strCmd & "AND `cons_id` = " & alngConsId & " "
        strCmd = strCmd & "AND `unid_id` = " & alngUnidId & " "
        strCmd = strCmd & "ORDER BY `mesano_ref` DESC "
        strCmd = strCmd & "LIMIT 0, 12 "


        Call Consultar(strCmd, rsNFC, True, True)

        With rsNFC
            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                If .RecordCount > 0 Then

                    ' Key columns are written once; each pass of the loop appends its own numbered
                    ' assignments to this same statement.
                    strCmd = "INSERT INTO " & strBD_FatWin & ".`consumos` SET "
                    strCmd = strCmd & "`zona` = '" & TextoSql(astrZona) & "', "
                    strCmd = strCmd & "`livro` = '" & TextoSql(astrLivro) & "', "
                    strCmd = strCmd & "`conta` = '" & TextoSql(astrConta) & "', "
                    strCmd = strCmd & "`unid_id` =  " & alngUnidId & ", "
                    strCmd = strCmd & "`cons_id` =  " & alngConsId & ", "

                    While Not .EOF
                        ' Missing reading dates fall back to 1 Jan 1900, so a bill lacking both
                        ' dates gets 0 days.
                        datDataLei = IIf(String.IsNullOrEmpty(rsNFC.Fields("dataleit").Value.ToString), "1900-01-01", rsNFC.Fields("dataleit").Value.ToString)
                        datDataAnt = IIf(String.IsNullOrEmpty(rsNFC.Fields("dataleitant").Value.ToString), "1900-01-01", rsNFC.Fields("dataleitant").Value.ToString)
                        lngDias = DateDiff("d", datDataAnt, datDataLei)
                        strMesAno = IIf(String.IsNullOrEmpty(rsNFC.Fields("mesano").Value.ToString), "", rsNFC.Fields("mesano").Value.ToString)
                        datPagamento = IIf(String.IsNullOrEmpty(rsNFC.Fields("datapag").Value.ToString), "1900-01-01", rsNFC.Fields("datapag").Value.ToString)
                        ' The fallback payment date is written as "0000-00-00" instead of as a
                        ' real date.
                        If datPagamento = "01/01/1900" Then
                            strPagamento = "0000-00-00"
                        Else
                            strPagamento = Format(datPagamento, "yyyy-MM-dd")
                        End If
                        dblValor = IIf(String.IsNullOrEmpty(rsNFC.Fields("valortot").Value.ToString), 0, rsNFC.Fields("valortot").Value.ToString)
                        strItensServ = IIf(String.IsNullOrEmpty(rsNFC.Fields("itensserv").Value.ToString), "", rsNFC.Fields("itensserv").Value.ToString)

                        If Len(strItensServ) > 0 Then
                            ' The value of item code 0302990039 is what goes into the leit column.
                            strOcorrencia = BuscaVlrItem(strItensServ, "0302990039")
                            ' Consumption is rounded to whole units.
                            dblConsumo = modImpressaoFatwin.Arredondar(BuscaVlrItem(strItensServ, "030201008"))
                            ' The average item's full code is the 10 characters starting at
                            ' "90410000"; its value becomes media and its last two digits
                            ' ocorrencia, e.g. "9041000012" gives 12.
                            If InStr(1, strItensServ, "90410000") > 0 Then
                                strItemMedia = Mid(strItensServ, InStr(1, strItensServ, "90410000"), 10)
                                dblMedia = BuscaVlrItem(strItensServ, strItemMedia)
                            Else
                                ' "0" makes CLng(Right(...,2)) give 0 for the ocorrencia column.
                                strItemMedia = 0
                                dblMedia = 0
                            End If
                        Else
                            strOcorrencia = 0
                            dblConsumo = 0
                            strItemMedia = 0
                            dblMedia = 0
                        End If

                        strCmd = strCmd & "`dias" & intC & "` = " & lngDias & ", "
                        strCmd = strCmd & "`leit" & intC & "` = " & strOcorrencia & ", "
                        strCmd = strCmd & "`mesano" & intC & "` = '" & TextoSql(strMesAno) & "', "
                        strCmd = strCmd & "`consumo" & intC & "` = '" & dblConsumo & "', "
                        strCmd = strCmd & "`datapag" & intC & "` = '" & strPagamento & "', "
                        strCmd = strCmd & "`valor" & intC & "` = " & SetDoubleMySql(dblValor) & ", "
                        strCmd = strCmd & "`ocorrencia" & intC & "` = '" & CLng(Right(strItemMedia, 2)) & "', "
                        strCmd = strCmd & "`media" & intC & "` = '" & SetDoubleMySql(dblMedia) & "', "

                        .MoveNext()
                        intC = intC - 1
                    End While

                    ' Cuts the trailing ", " left by the last assignment.
                    Call Executar(Left(strCmd, strCmd.Length - 2), True, True, 0)

                End If
                .Close()
            End If
        End With

    End Sub

    ''' <summary>
    ''' Returns idtipo_bandeira of the latest bandeiras row whose vigencia is on or before the given
    ''' date, or 0 when there is none or the value is null.
    ''' </summary>
    Public Function BuscaBandeira(adteVigencia As Date) As Long
        Dim rsBan As New Recordset
        Dim strCmd As String
        BuscaBandeira = 0
        strCmd = ""
        strCmd = strCmd & "SELECT * "
        strCmd = strCmd & "  FROM " & strBD_FatWin & ".bandeiras "
        strCmd = strCmd & " WHERE vigencia <= '" & Format(adteVigencia, "yyyy-MM-dd") & "' "
        strCmd = strCmd & " ORDER BY vigencia DESC LIMIT 0, 1"
        Call Consultar(strCmd, rsBan, True, True)

        With rsBan
            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                If .RecordCount > 0 Then
                    BuscaBandeira = IIf(String.IsNullOrEmpty(rsBan.Fields("idtipo_bandeira").Value.ToString), 0, rsBan.Fields("idtipo_bandeira").Value.ToString)
                End If
                .Close()
            End If
        End With
        rsBan = Nothing
    End Function

    ''' <summary>
    ''' zlc holds zone (3 characters), book (characters 4-5) and account (last 6); each numnf entry
    ''' must be a bill number followed by its month/year to match CONCAT(numnf,mesano), and grupo
    ''' picks the unid table that supplies name and address.
    ''' </summary>
    Public Sub ImprimirFaturaBarra(ByVal numnf() As String, pFormOrigem As System.Windows.Forms.Form, grupo As String, zlc As String)
        Dim l_int_u As Integer, i As Integer
        Dim cmd As String
        Dim rdoIMP As New Recordset
        Dim sqlinsert As String = ""
        Dim sqlselect As String
        Dim viewString As String
        Dim notas As String = ""
        Dim zona As String
        Dim livro As String
        Dim conta As String

        'Código de barras
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim rptform As Apoio.UI.frmRelatorio
        Dim nomeMaquina As String

        zona = Left$(zlc, 3)
        livro = Mid$(zlc, 4, 2)
        conta = Right$(zlc, 6)


        cmd = ""
        nomeMaquina = System.Environment.MachineName
        ' Staged rows are keyed by machine name so several workstations can share temp_fatura;
        ' clearing this machine's rows first keeps earlier prints out of the report.
        cmd = "DELETE FROM " & strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(nomeMaquina) & "'"
        Call Executar(cmd, True, True, 0)

        sqlinsert = "INSERT INTO " & strBD_FatWin & ".temp_fatura (numnf,zona,livro,conta,rota,agenc,valortot,datavenc,mesano,nomecons,refcons,codbarra,dvcodbarra,valorliq,segvia,nomemaquina)"
        sqlinsert = sqlinsert & "(select numnf,zona,livro,conta,rota,agencia,valortot,datavenc,mesano,"
        sqlinsert = sqlinsert & "(select nome from " & strBD_FatWin & ".unid" & grupo & " where nf.unid_id=unid" & grupo & ".unid_id ),"
        sqlinsert = sqlinsert & "(select end from " & strBD_FatWin & ".unid" & grupo & " where nf.unid_id=unid" & grupo & ".unid_id ),"
        ' segvia is fixed at 1 for every staged row.
        sqlinsert = sqlinsert & "codbarra,dvcodbarra,valorliq,1,'" & nomeMaquina & "' from " & strBD_FatWin & ".nf where CONCAT(numnf,mesano) in ("
        ' Builds the quoted IN list; trimming the trailing comma below needs numnf to hold at
        ' least one element.
        For i = 0 To UBound(numnf)
            notas = notas & "'" & TextoSql(numnf(i)) & "',"
        Next
        notas = Left(notas, notas.Length - 1) & ") and zona='" & TextoSql(zona) & "' and livro='" & TextoSql(livro) & "' and conta='" & TextoSql(conta) & "' )"
        sqlinsert = sqlinsert & notas

        Call Executar(sqlinsert, True, True, 0)

        sqlselect = "SELECT * FROM " & strBD_FatWin & ".temp_fatura WHERE TRIM(temp_fatura.nomemaquina) = '" & Trim(nomeMaquina) & "' "

        ' Nothing is shown when no staged rows come back or the report file cannot be loaded.
        If Consultar(sqlselect, rdoIMP, True, True) Then
            If rdoIMP.RecordCount > 0 Then
                Try
                    report.Load(My.Application.Info.DirectoryPath & "\rel\FaturaBarras.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo rpt!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The report reads the staged rows straight from the recordset, and the form is
                ' shown modeless with pFormOrigem as owner.
                report.SetDataSource(rdoIMP)

                ' chama tela de impressão
                rptform = New Apoio.UI.frmRelatorio

                rptform.Text = "Impressão de Código de Barras)"

                rptform.cryRpt = report

                rptform.Show(pFormOrigem)
            End If
        End If

    End Sub

End Module
