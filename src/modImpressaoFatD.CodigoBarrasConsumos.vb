' Builds utility-bill barcodes with their check digits, reads coded item values out of a bill's
' item string, and looks up earlier bills, the most recent flag type and printed barcode invoices
' in the MySQL database. The two item readers share one text format: entries ending in ";" that
' hold a key, "?", a value and an optional "$" part. The consumption routines query the `nf` table
' and pass the results on: one returns maximum, minimum and a three-bill average, the other
' rewrites a row in `consumos`. Printing goes through `temp_fatura`, which is cleared and refilled
' for each machine name before its rows feed the Crystal Reports document.
Imports ADODB
Imports Modulos
Imports GemBox.Spreadsheet
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Module modImpressaoFatD
#Region "Declaração de Variáveis"
#End Region

    ''' <summary>
    ''' Puts together a 43-character digit string and inserts a general check digit after "836". It
    ''' returns the 44-character barcode in astrCodBarras and the four block check digits in
    ''' astrDvCodBarras. Zona, livro and conta are passed ByVal, so the reformatting below does not
    ''' reach the caller.
    ''' </summary>
    Public Sub MontaCodBarras(ByVal adblNumNf As Double, ByVal astrMesAno As String, ByVal adblValor As Double, ByVal astrZona As String, ByVal astrLivro As String, ByVal astrConta As String, ByRef astrCodBarras As String, ByRef astrDvCodBarras As String)
        Dim astrCdEmp As String
        Dim astrVlrDoc As String
        Dim astrNumDoc As String
        Dim lintJ As Integer
        Dim lintk As Integer
        Dim lintSoma As Integer
        Dim lintMult As Integer
        Dim lintPos As Integer
        Dim lintRestante As Integer
        Dim lintIte(4) As String
        Dim aDV(4) As Integer
        Dim astrCalcDV As String
        Dim lstrNumDoc As String
        Dim lstrMesAnoAux As String

        Dim lintdias As Integer

        ' The company code is not cut to a fixed width, so its length decides whether the
        ' assembled string comes to the 43 characters the check-digit loop expects.
        astrCdEmp = LeConfig("EMPRESA_CODBARRA_FEBRABAN")   'Codigo Empresa
        ' The value goes in as whole cents, so 12.34 becomes 1234 before formatting, and is cut to
        ' 11 characters.
        astrVlrDoc = Left(Modulos.classPrincipal.Formatar(Trim(adblValor * 100), "###########", True), 11)
        astrZona = Left(Modulos.classPrincipal.Formatar(Trim(astrZona), "###", True), 3)
        astrLivro = Left(Modulos.classPrincipal.Formatar(Trim(astrLivro), "##", True), 2)

        ' The slash is removed, so "03/2024" becomes "032024" for the Left and Right calls below.
        lstrMesAnoAux = Replace(astrMesAno, "/", "")
        If gstrEmpresa_Sigla <> "PRITAVEX" Then
            ' Month, the last two digits of the year and a five-digit bill number give 9 digits,
            ' e.g. "03" & "24" & "00123" = "032400123".
            lstrNumDoc = Left(lstrMesAnoAux, 2) & Right(lstrMesAnoAux, 2) & _
                         Format(Trim(adblNumNf), "00000")
            ' Two mod-11 check digits are appended in turn; the second pass also covers the first
            ' new digit. The weights are 9,2,3,4,5,6,7,8,9 over 9 digits, then 8,9,2,3,4,5,6,7,8,9
            ' over 10.
            For lintdias = 9 To 10
                lintSoma = 0
                lintMult = IIf(lintdias = 9, 8, 7)
                For lintJ = 1 To lintdias
                    lintMult = lintMult + 1
                    lintSoma = lintSoma + Mid(lstrNumDoc, lintJ, 1) * lintMult
                    If lintMult >= 9 Then
                        lintMult = 1
                    End If
                Next
                ' Integer division keeps the remainder modulo 11, so a sum of 16 leaves 5 and 17
                ' leaves 6. The next test turns 10 into 0.
                lintSoma = lintSoma - (lintSoma \ 11) * 11
                If lintSoma >= 10 Or lintSoma <= 0 Then
                    lintSoma = 0
                End If
                lstrNumDoc = lstrNumDoc & lintSoma
            Next

            ' Dropping the four month/year digits leaves the 5-digit bill number plus its two
            ' check digits, 7 characters in all.
            astrNumDoc = Left(Format(Mid(lstrNumDoc, 5), "0000000"), 7)

            ' In this branch the account gets a trailing "4", and month/year takes 6 digits
            ' (MMYYYY).
            astrConta = Left(Modulos.classPrincipal.Formatar(Trim(astrConta & "4"), "#######", True), 7)
            lstrMesAnoAux = Left(lstrMesAnoAux, 2) & Right(lstrMesAnoAux, 4)
        Else
            ' In this branch the raw bill number is formatted and cut to at most 11 characters,
            ' with no check digits. Month/year takes 4 digits (MMYY).
            astrNumDoc = Left(Modulos.classPrincipal.Formatar(Trim(adblNumNf), "#########", True), 11)
            lstrMesAnoAux = Left(lstrMesAnoAux, 2) & Right(lstrMesAnoAux, 2)
            astrConta = Left(Modulos.classPrincipal.Formatar(Trim(astrConta), "#######", True), 7)
        End If

        ' Layout: "836", value(11), company code, document number, month/year, zona(3), livro(2),
        ' conta(7).
        lintIte(0) = "836" & astrVlrDoc & _
                     astrCdEmp & astrNumDoc & _
                     lstrMesAnoAux & astrZona & _
                     astrLivro & astrConta

        ' Pass 0 checks the whole 43-digit string. Passes 1 to 4 each check an 11-digit block of
        ' the 44-digit result.
        lintMult = 1
        For lintk = 0 To 4
            astrCalcDV = ""
            ' lintMult is reset to 0 after pass 0 and grows by 10 per pass, so the start positions
            ' are 1, 12, 23 and 34.
            lintPos = lintk + lintMult

            lintRestante = Len(lintIte(0))
            ' On a 44-digit string the current block is copied into its own slot and scanned from
            ' 1 to 11.
            If lintRestante = 44 Then
                lintIte(lintk) = Mid(lintIte(0), lintPos, 11)
                lintPos = 1
                lintRestante = 11
            End If
            For lintJ = lintPos To lintRestante
                ' Digits at odd positions are doubled and the digits of each product are summed
                ' later, so a 7 at an odd position gives "14" and adds 1+4=5.
                If lintJ Mod 2 = 0 Then
                    astrCalcDV = astrCalcDV & Mid(lintIte(lintk), lintJ, 1)
                Else
                    astrCalcDV = astrCalcDV & (Mid(lintIte(lintk), lintJ, 1) * 2)
                End If
            Next

            lintSoma = 0
            ' Digit sum of the concatenated string, e.g. "14" & "3" adds 1+4+3=8.
            For lintJ = 1 To Len(astrCalcDV)
                lintSoma = lintSoma + Mid(astrCalcDV, lintJ, 1)
            Next
            ' Check digit = 10 - (sum mod 10), with 10 mapped to 0: a sum of 37 gives 3, a sum of
            ' 40 gives 0.
            aDV(lintk) = lintSoma Mod 10
            aDV(lintk) = 10 - aDV(lintk)
            If aDV(lintk) >= 10 Then aDV(lintk) = 0
            lintMult = lintMult + 10

            '# Ponto do DV
            If lintRestante = 43 Then
                ' The general check digit goes in as the 4th character, which makes the string 44
                ' long. Resetting lintMult makes the next pass start at position 1.
                lintIte(0) = Mid(lintIte(0), 1, 3) & aDV(lintk) & Mid(lintIte(0), 4)
                lintMult = 0
            End If

        Next
        astrCodBarras = lintIte(0)
        ' aDV(0) is not included here because it already sits inside the barcode itself.
        astrDvCodBarras = aDV(1) & aDV(2) & aDV(3) & aDV(4)
    End Sub

    ''' <summary>
    ''' Returns the text after "$" in the last entry whose key starts with astrBusca, or "" when
    ''' there is none. It expects every entry from the first match onward to end in ";" and contain
    ''' "?".
    ''' </summary>
    Public Function BuscaRefItem(ByVal astrTexto As String, ByVal astrBusca As String) As String

        'Uso geral. Funcao extrai do texto, conforme a referencia enviada(astrBusca), 
        'o item e o valor, ex: E120?40,60$, comecando do ponto inicial do parâmetro e
        'terminando no ";"
        'Retona o texto extraído após o "$"

        Dim lintInicio As Integer
        Dim lintIgual As Integer
        Dim lintDolar As Integer
        Dim lstrBusca As String
        Dim lstrComp As String

        BuscaRefItem = ""
        lintInicio = 1
        ' The scan starts at the first occurrence of the key, so earlier entries are skipped.
        lintInicio = InStr(lintInicio, astrTexto, astrBusca)

        If lintInicio > 0 Then
            Do While lintInicio <= Len(astrTexto)
                ' lintFim is a position in the whole text, while lintIgual and lintDolar are
                ' positions within the current entry.
                Dim lintFim As Integer = InStr(lintInicio, astrTexto, ";")
                Dim lstrExtrai As String = Mid(astrTexto, lintInicio, lintFim - lintInicio)
                lintIgual = InStr(1, lstrExtrai, "?")
                lintDolar = InStr(1, lstrExtrai, "$")
                lstrBusca = Left(lstrExtrai, lintIgual - 1)
                ' Keys are matched as prefixes, so a search for "E12" also matches "E120" and
                ' "E125".
                lstrComp = Left(lstrBusca, Len(astrBusca))
                If lstrComp = astrBusca Then
                    If lintDolar > 0 Then
                        ' The length passed to Mid is never shorter than what remains after "$",
                        ' so the whole remainder comes back. For "E120?40,60$X1" the result is
                        ' "X1".
                        BuscaRefItem = Mid(lstrExtrai, lintDolar + 1, lintFim - 1 - lintIgual)
                    Else
                        BuscaRefItem = ""
                    End If
                End If
                ' A later matching entry overwrites an earlier result, which is why the last match
                ' wins.
                lintInicio = lintFim + 1
            Loop
        End If
    End Function

    ''' <summary>
    ''' Takes up to the 12 most recent bills of the consumer at the unit whose `ta` has "B" as its
    ''' third character. Maximum and minimum are taken over all of them plus the current
    ''' consumption. The average covers only the three most recent bills.
    ''' </summary>
    Private Sub MaiorMenorMediaConsumos(ByVal alngUnidId As Int64, ByVal alngConsId As Int64, ByVal adblConsumoAtual As Double, ByRef adblMaior As Double, ByRef adblMenor As Double, ByRef adblMedia As Double, ByRef astrMesMa As String, ByRef astrMesMe As String)

        Dim adblConsumo As Double
        Dim alngReferencia As Integer
        Dim astrQuery As String
        Dim adblTotal As Double

        Dim lrecConsumosNf As New Recordset

        'Inicia variaveis
        adblMaior = adblConsumoAtual
        ' Because both limits start at the current reading, bills that are all lower still leave
        ' adblMaior equal to adblConsumoAtual.
        adblMenor = adblConsumoAtual
        alngReferencia = 0
        adblTotal = 0
        astrQuery = ""

        astrQuery = astrQuery & "SELECT "
        astrQuery = astrQuery & classPrincipal.strBD_FatWin & ".buscavlritem(`nf`.`itensserv`, ""030201008"")+0 consumolido, "
        astrQuery = astrQuery & "       `nf`.`mesano` "
        astrQuery = astrQuery & "  FROM " & classPrincipal.strBD_FatWin & ".`nf` "
        astrQuery = astrQuery & " WHERE `nf`.`unid_id` = " & alngUnidId
        astrQuery = astrQuery & "   AND `nf`.`cons_id` = " & alngConsId
        astrQuery = astrQuery & "   AND MID(`nf`.`ta`,3,1) = ""B"" "
        ' "MM/YYYY" is reordered to YYYYMM and made numeric, so "12/2023" sorts below "01/2024".
        astrQuery = astrQuery & " ORDER BY CONCAT(RIGHT(`nf`.`mesano`,4),LEFT(`nf`.`mesano`,2))+0 DESC "
        astrQuery = astrQuery & " LIMIT 0, 12 "

        classMySQL.Consultar(astrQuery, lrecConsumosNf, True, True)
        With lrecConsumosNf
            If .RecordCount > 0 Then
                Do Until .EOF
                    ' An empty consumption value counts as 0 and can pull the minimum down to 0.
                    adblConsumo = IIf(String.IsNullOrEmpty(.Fields("consumolido").Value.ToString), 0, .Fields("consumolido").Value)
                    If adblConsumo > adblMaior Then adblMaior = adblConsumo
                    If adblConsumo < adblMenor Then adblMenor = adblConsumo
                    alngReferencia = alngReferencia + 1
                    ' The average is divided by how many bills were summed (at most 3), so 10 and 20
                    ' give 15. With no bills, adblMedia keeps whatever the caller passed in.
                    If alngReferencia <= 3 Then
                        adblTotal = adblTotal + adblConsumo
                    End If
                    .MoveNext()
                Loop
                ' Arredondar is called with 0 places, so averaging 10, 11 and 12 stores 11.
                adblMedia = Arredondar(adblTotal / Math.Min(alngReferencia, 3), 0)
            End If
        End With
        If lrecConsumosNf.State = ADODB.ObjectStateEnum.adStateOpen Then lrecConsumosNf.Close()
        lrecConsumosNf = Nothing

    End Sub

    ''' <summary>
    ''' Adds up the value between "?" and "$" (or to the entry's end when there is no "$") of every
    ''' entry whose key starts with astrBusca. It returns 0 when nothing matches.
    ''' </summary>
    Public Function BuscaVlrItemFatD(ByVal astrTexto As String, ByVal astrBusca As String) As Double

        'Uso geral. Funcao extrai do texto, conforme o item enviado(astrBusca), 
        'o item e o valor, ex: E120?40,60$, comecando do ponto inicial do 
        'parâmetro e terminando no ";"
        'Retona o valor do item como Double

        Dim lintInicio As Integer
        Dim lintIgual As Integer
        Dim lintDolar As Integer
        Dim lstrBusca As String
        Dim lstrComp As String
        Dim lfltValor As Double

        lintInicio = 1
        BuscaVlrItemFatD = 0
        lintInicio = InStr(lintInicio, astrTexto, astrBusca)

        If lintInicio > 0 Then
            Do While lintInicio <= Len(astrTexto)
                Dim lintFim As Integer = InStr(lintInicio, astrTexto, ";")
                ' Unlike BuscaRefItem, each entry is trimmed, so spaces around it do not shift the
                ' "?" and "$" positions.
                Dim lstrExtrai As String = Trim(Mid(astrTexto, lintInicio, lintFim - lintInicio))
                lintIgual = InStr(1, lstrExtrai, "?")
                lintDolar = InStr(1, lstrExtrai, "$")
                lstrBusca = Left(lstrExtrai, lintIgual - 1)
                lstrComp = Left(lstrBusca, Len(astrBusca))
                If lstrComp = astrBusca Then
                    If lintDolar > 0 Then
                        ' "." is turned into "," before the implicit conversion to Double, so the
                        ' text is parsed under the current culture's number format.
                        lfltValor = Replace(Mid(lstrExtrai, lintIgual + 1, lintDolar - 1 - lintIgual), ".", ",")
                    Else
                        lfltValor = Replace(Mid(lstrExtrai, lintIgual + 1, Len(lstrExtrai) - lintIgual), ".", ",")
                    End If
                End If

                'Fiz um IF por causa da chamada para retornar o Desconto por Promoçãoe Bonificação (todos os tipos)
                If Len(astrBusca) < 11 Then 'Para não entrar para os tipos de desconto (entrada de 11 espaços)
                    ' Keys of 11 or more characters never add anything, so they always return 0.
                    ' For shorter keys, entries "A1?3$;A1?4$;" searched with "A1" give 7.
                    If lstrComp = astrBusca Then
                        BuscaVlrItemFatD = BuscaVlrItemFatD + lfltValor
                    End If
                End If
                lintInicio = lintFim + 1
            Loop
        End If

    End Function

    ''' <summary>
    ''' Deletes the `consumos` row for the zona, livro, conta and unit, then writes one new row from
    ''' up to 12 of the most recent bills. Those bills are also filtered by consumer, and each one
    ''' fills its own set of numbered columns.
    ''' </summary>
    Private Sub RefazConsumos(ByVal alngConsId As Int64, ByVal alngUnidId As Int64, ByVal astrZona As String, ByVal astrLivro As String, ByVal astrConta As String)

        Dim astrQuery As String
        Dim lintDias As Long
        Dim ldtLeituraAtual As Date
        Dim ldtLeituraAnterior As Date
        Dim lstrMesAnoRefer As String

        Dim lstrItensServ As String
        Dim lfltValorTotal As Double
        Dim lstrDatapag As String
        Dim ldtDatapag As Date

        Dim llngRecsAfetados As Integer        'Numero de registros afetados
        Dim lintNumRef As Integer

        Dim lfltLeitura As String
        Dim lfltConsumo As Double
        Dim lstrOcorrencia As String
        Dim lfltValor As Double

        'Buscar as 12 últimas referencias a partir das nfs

        'Ler as tags  para somar dias
        'Recalcular os consumos a partir da leitura
        'Refazer as substituições de tags nmm

        Dim lrecNfs As New Recordset

        ' Only the text keys are escaped; the numeric ids are appended as numbers.
        astrZona = EscaparTextoSql(astrZona)
        astrLivro = EscaparTextoSql(astrLivro)
        astrConta = EscaparTextoSql(astrConta)

        astrQuery = ""
        'Deleta o registro na tabela consumos
        astrQuery = "DELETE "
        ' The delete does not filter on cons_id, so it removes the row for every consumer of that
        ' account.
        astrQuery = astrQuery & "FROM " & classPrincipal.strBD_FatWin & ".`consumos` "
        astrQuery = astrQuery & "WHERE `zona` = '" & astrZona & "' "
        astrQuery = astrQuery & "AND `livro` = '" & astrLivro & "' "
        astrQuery = astrQuery & "AND `conta` = '" & astrConta & "' "
        astrQuery = astrQuery & "AND `unid_id` = " & alngUnidId & " "

        classMySQL.Executar(astrQuery, True, True, llngRecsAfetados)

        ' The newest bill fills the columns ending in 11, the next one 10, and so on. When there
        ' are fewer than 12 bills, the lowest-numbered columns are not set.
        lintNumRef = 11

        'Selecionar as notas(Buscar as 12 últimas referencias a partir das nfs)
        astrQuery = "SELECT * "
        astrQuery = astrQuery & "FROM " & classPrincipal.strBD_FatWin & ".`nf` "
        astrQuery = astrQuery & "WHERE `zona` = '" & astrZona & "' "
        astrQuery = astrQuery & "AND `livro` = '" & astrLivro & "' "
        astrQuery = astrQuery & "AND `conta` = '" & astrConta & "' "
        astrQuery = astrQuery & "AND `cons_id` = " & alngConsId & " "
        astrQuery = astrQuery & "AND `unid_id` = " & alngUnidId & " "
        astrQuery = astrQuery & "ORDER BY `mesano_ref` DESC "
        astrQuery = astrQuery & "LIMIT 0, 12 "

        classMySQL.Consultar(astrQuery, lrecNfs, True, True)
        With lrecNfs
            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                If .RecordCount > 0 Then

                    'Inicia a montagem da QUERY
                    astrQuery = "INSERT INTO " & classPrincipal.strBD_FatWin & ".`consumos` SET "
                    ' One INSERT ... SET collects the columns of all bills. Each pair ends with ",
                    ' ", and the last one is trimmed off before the statement runs.
                    astrQuery = astrQuery & "`zona` = '" & astrZona & "', "
                    astrQuery = astrQuery & "`livro` = '" & astrLivro & "', "
                    astrQuery = astrQuery & "`conta` = '" & astrConta & "', "
                    astrQuery = astrQuery & "`unid_id` =  " & alngUnidId & ", "
                    astrQuery = astrQuery & "`cons_id` =  " & alngConsId & ", "
                    'Recalcular os consumos a partir da leitura
                    While Not .EOF
                        'Preenchendo as variaveis para calcular 
                        ldtLeituraAtual = IIf(String.IsNullOrEmpty(.Fields("dataleit").Value.ToString), "1900-01-01", .Fields("dataleit").Value.ToString)
                        ' Missing reading dates fall back to 1900-01-01, so a missing previous
                        ' date produces a very large day count.
                        ldtLeituraAnterior = IIf(String.IsNullOrEmpty(.Fields("dataleitant").Value.ToString), "1900-01-01", .Fields("dataleitant").Value.ToString)

                        ' DateDiff with "d" counts calendar days; a previous reading 30 days
                        ' before the current one stores 30.
                        lintDias = DateDiff("d", ldtLeituraAnterior, ldtLeituraAtual, vbSunday, vbFirstJan1)

                        lstrMesAnoRefer = IIf(String.IsNullOrEmpty(.Fields("mesano").Value.ToString), "", .Fields("mesano").Value.ToString)
                        ldtDatapag = IIf(String.IsNullOrEmpty(.Fields("datapag").Value.ToString), "1900-01-01", .Fields("datapag").Value.ToString)
                        ' The 1900 fallback is written as the MySQL zero date "0000-00-00"; any
                        ' other date is written as yyyy-MM-dd.
                        If ldtDatapag = "01/01/1900" Then
                            lstrDatapag = "0000-00-00"
                        Else
                            lstrDatapag = Format(ldtDatapag, "yyyy-MM-dd")
                        End If
                        lfltValorTotal = IIf(String.IsNullOrEmpty(.Fields("valortot").Value.ToString), 0, .Fields("valortot").Value.ToString)
                        lstrItensServ = IIf(String.IsNullOrEmpty(.Fields("itensserv").Value.ToString), "", .Fields("itensserv").Value.ToString)
                        If Len(lstrItensServ) > 0 Then
                            ' Reading and consumption come from the item string by their item
                            ' codes; consumption is rounded to whole units.
                            lfltLeitura = BuscaVlrItem(lstrItensServ, "0302990039")
                            lfltConsumo = Arredondar(BuscaVlrItem(lstrItensServ, "030201008"), 0)
                            If InStr(1, lstrItensServ, "90410000") > 0 Then
                                ' The occurrence entry is the code "90410000" plus the next two
                                ' characters. Those two characters are stored below as the
                                ' occurrence number, and the whole 10-character key is used to
                                ' fetch its value.
                                lstrOcorrencia = Mid(lstrItensServ, InStr(1, lstrItensServ, "90410000"), 10)
                                lfltValor = BuscaVlrItem(lstrItensServ, lstrOcorrencia)
                            Else
                                ' Assigning 0 to a String gives "0", so Right(...,2) and CLng give
                                ' 0 in the occurrence column.
                                lstrOcorrencia = 0
                                lfltValor = 0
                            End If
                        Else
                            lfltLeitura = 0
                            lfltConsumo = 0
                            lstrOcorrencia = 0
                            lfltValor = 0
                        End If

                        'Vetor ...para gravar direto na QUERY
                        astrQuery = astrQuery & "`dias" & lintNumRef & "` = " & lintDias & ", "
                        astrQuery = astrQuery & "`leit" & lintNumRef & "` = " & classPrincipal.SetDoubleMySql(lfltLeitura) & ", "
                        astrQuery = astrQuery & "`mesano" & lintNumRef & "` = '" & lstrMesAnoRefer & "', "
                        astrQuery = astrQuery & "`consumo" & lintNumRef & "` = '" & lfltConsumo & "', "
                        astrQuery = astrQuery & "`datapag" & lintNumRef & "` = '" & lstrDatapag & "', "
                        astrQuery = astrQuery & "`valor" & lintNumRef & "` = " & classPrincipal.SetDoubleMySql(lfltValorTotal) & ", "
                        astrQuery = astrQuery & "`ocorrencia" & lintNumRef & "` = '" & CLng(Right(lstrOcorrencia, 2)) & "', "
                        astrQuery = astrQuery & "`media" & lintNumRef & "` = '" & classPrincipal.SetDoubleMySql(lfltValor) & "', "

                        .MoveNext()
                        lintNumRef = lintNumRef - 1
                    End While

                    'Finaliza montagem da Query
                    astrQuery = Left(astrQuery, astrQuery.Length - 2)

                    ' The insert only runs when at least one bill was found. With no bills, the
                    ' delete above still leaves the account with no `consumos` row.
                    classMySQL.Executar(astrQuery, True, True, llngRecsAfetados)

                End If
                .Close()
            End If
        End With
        lrecNfs = Nothing

    End Sub

    ''' <summary>
    ''' Returns idtipo_bandeira from the `bandeiras` row with the latest vigencia on or before the
    ''' given date, or 0 when there is no such row or the value is empty.
    ''' </summary>
    Public Function BuscaBandeira(ByVal adteVigencia As Date) As Int64

        Dim lstrQuery As String
        Dim lrecBandeira As New Recordset

        'Inicia variaveis
        BuscaBandeira = 0
        lstrQuery = ""

        'Montando a QUERY
        lstrQuery = lstrQuery & "SELECT * "
        lstrQuery = lstrQuery & "  FROM " & classPrincipal.strBD_FatWin & ".bandeiras "
        ' Only the date part is compared, so a row that takes effect on the same day as the given
        ' date still counts.
        lstrQuery = lstrQuery & " WHERE vigencia <= '" & Format(adteVigencia, "yyyy-MM-dd") & "' "
        lstrQuery = lstrQuery & " ORDER BY vigencia DESC LIMIT 0, 1"

        classMySQL.Consultar(lstrQuery, lrecBandeira, True, True)
        With lrecBandeira
            If .State = ADODB.ObjectStateEnum.adStateOpen Then
                If .RecordCount > 0 Then
                    BuscaBandeira = IIf(String.IsNullOrEmpty(.Fields("idtipo_bandeira").Value.ToString), 0, .Fields("idtipo_bandeira").Value.ToString)
                End If
            End If
        End With

        If lrecBandeira.State = ADODB.ObjectStateEnum.adStateOpen Then lrecBandeira.Close()
        lrecBandeira = Nothing
    End Function

    ''' <summary>
    ''' Prints barcode invoices: the selected bills are copied into `temp_fatura` under this
    ''' machine's name, read back and shown in the FaturaBarras report. Each numnf element must
    ''' equal numnf concatenated with mesano, and the array needs at least one element.
    ''' </summary>
    Public Sub ImprimirFaturaBarra(ByVal numnf() As String, ByVal pFormOrigem As Form, ByVal grupo As String, ByVal zlc As String)

        'numnf             -> Array com nf's a ser impresso
        'pFormOrigem       -> Formulário de origem(em independente, onde o relatório será aberto)

        '*** TEMPORÁRIO ***
        Dim lstrZona As String
        Dim lstrLivro As String
        Dim lstrConta As String
        '******************

        Dim lstrSql As String
        Dim lrecRecordSet As New ADODB.Recordset
        Dim lstrInserir As String  '# Criterio do INSERT
        Dim lintj As Integer       '# Indexador do FOR
        Dim cryRpt As New ReportDocument    '# objeto de relatorio do cristal report
        Dim lstrMaquina As String  '# nome da máquina do usuario
        Dim lstrWhere2 As String = ""


        ' zlc is split as zona = first 3 characters, livro = characters 4-5, conta = last 6.
        lstrZona = EscaparTextoSql(Left(zlc, 3))
        lstrLivro = EscaparTextoSql(Mid(zlc, 4, 2))
        lstrConta = EscaparTextoSql(Right(zlc, 6))

        lstrSql = ""

        lstrMaquina = System.Environment.MachineName

        ' Rows are kept per machine name, so clearing only this machine's rows leaves other
        ' workstations' print jobs in place.
        lstrSql = "DELETE FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE nomemaquina = '" & Trim(lstrMaquina) & "'"
        classMySQL.Executar(lstrSql, True, True)


        lstrInserir = "INSERT INTO " & classPrincipal.strBD_FatWin & ".temp_fatura (numnf,zona,livro,conta,rota,agenc,valortot,datavenc,mesano,nomecons,refcons,codbarra,dvcodbarra,valorliq,segvia,nomemaquina)"
        lstrInserir &= "(select numnf,zona,livro,conta,rota,agencia,valortot,datavenc,mesano,"
        ' The name and address come from the unit table chosen by grupo, e.g. grupo "1" reads
        ' `unid1`.
        lstrInserir &= "(select nome from " & classPrincipal.strBD_FatWin & ".unid" & grupo & " where nf.unid_id=unid" & grupo & ".unid_id ),"
        lstrInserir &= "(select end from " & classPrincipal.strBD_FatWin & ".unid" & grupo & " where nf.unid_id=unid" & grupo & ".unid_id ),"
        ' Each copied row gets segvia = 1 and this machine's name, which the SELECT below filters
        ' on.
        lstrInserir &= "codbarra,dvcodbarra,valorliq,1,'" & lstrMaquina & "' from " & classPrincipal.strBD_FatWin & ".nf where CONCAT(numnf,mesano) in ("

        'Extrai do array o critério para o WHERE de pesq. do relatório
        For lintj = 0 To UBound(numnf) '# fim do laço
            ' Each key is quoted and followed by a comma; the last comma is cut off before the IN
            ' list is closed.
            lstrWhere2 = lstrWhere2 & "'" & EscaparTextoSql(numnf(lintj)) & "',"
        Next
        ' This string closes both the IN list and the subselect, then appends the same zona, livro
        ' and conta filter.
        lstrWhere2 = Left(lstrWhere2, lstrWhere2.Length - 1) & ") and zona='" & lstrZona & "' and livro='" & lstrLivro & "' and conta='" & lstrConta & "' )"

        'Segunda parte do INSERT, logo apos extrair a string do vetor
        lstrInserir = lstrInserir & lstrWhere2

        classMySQL.Executar(lstrInserir, True, True)

        'SELECT para o RECORDSET(Usado para popular Dataset no Cristal Report)
        lstrSql = "SELECT * FROM " & classPrincipal.strBD_FatWin & ".temp_fatura WHERE TRIM(temp_fatura.nomemaquina) = '" & Trim(lstrMaquina) & "' "

        '# Tenta montar o RecordSet e abre o relatório
        If classMySQL.Consultar(lstrSql, lrecRecordSet, True, True) Then
            ' When no rows come back, the recordset is closed and no report is shown.
            If lrecRecordSet.RecordCount > 0 Then
                '#Tenta abrir o relatorio 
                Try
                    ' The report file is loaded from the "rel" folder under the application
                    ' directory; if loading fails, a message is shown and the sub exits.
                    cryRpt.Load(My.Application.Info.DirectoryPath & "\rel\FaturaBarras.rpt")
                Catch
                    MsgBox("Não foi possível localizar o arquivo rpt!", MsgBoxStyle.Critical)
                    If lrecRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then lrecRecordSet.Close()
                    Exit Sub
                End Try

                ' The open recordset is the report's data source, so it is not closed on this
                ' path.
                cryRpt.SetDataSource(lrecRecordSet)
                'abre grid de relatorio
                Dim frmCrystal As New Apoio.UI.frmRelatorio
                With frmCrystal
                    .Text = "Impressão de Código de Barras)"
                    .cryRpt = cryRpt
                    ' The report window is shown with pFormOrigem as its owner.
                    .Show(pFormOrigem)
                End With

            Else
                If lrecRecordSet.State = ADODB.ObjectStateEnum.adStateOpen Then lrecRecordSet.Close()
            End If
        End If

    End Sub

End Module
