' Charges fees for a second copy of an invoice and for service orders, and records a second-copy
' print against an invoice. Each charge looks up the newest price row in the billing database's
' `codigos` table by a code made of a base code plus one digit chosen from group and phase. It
' then inserts a fee into `taxas` that covers a whole month. Only when that insert succeeds does
' it append a timestamped message to the unit history, both through modPrincipal and in the
' billing `uc_faturamento` table. Printing is dispatched by group letter and company id, and every
' SQL text value is passed through EscaparTextoSql.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports GemBox.Spreadsheet
Imports System.Math
Imports Modulos

Partial Module modImpressaoFatD

    Public Sub CobraSegundaVia(ByVal numero_nf As String, ByVal mesano As String, ByVal zlc As String, ByVal grupo As String, ByVal fase As String, ByVal codConsumidor As String, ByVal codUc As String, ByVal Historico As String, ByVal unid_id_fatwin As Integer, Optional ByVal mesano_fat As String = "")
        ' zlc is split by position: the first 3 characters are the zone, characters 4–5 the book
        ' and the last 6 the account. For example, "12345000678" gives zone "123", book "45" and
        ' account "000678".
        Dim Zona As String = Microsoft.VisualBasic.Left(zlc, 3)
        Dim Livro As String = Microsoft.VisualBasic.Mid(zlc, 4, 2)
        Dim Conta As String = Microsoft.VisualBasic.Right(zlc, 6)
        Dim strFase As String = ""
        Dim strCodigoDoc As String = ""
        Dim dblValorDoc As Double = 0
        Dim DataHoraAtual As Date
        Dim dtDataInicio As Date, dtDataFim As Date
        Dim strSql As String = ""
        Dim rec As ADODB.Recordset = New ADODB.Recordset
        ' Formatting to "dd/MM/yyyy" and assigning back drops the time of day. The date is then
        ' moved forward one month, so the fee window is the whole next month. For example, 15/03
        ' gives dt_ini 01/04 and dt_fim 30/04.
        DataHoraAtual = Format(classPrincipal.GetDataHoraMySQL(), "dd/MM/yyyy")
        DataHoraAtual = DataHoraAtual.AddMonths(1)
        dtDataInicio = DateSerial(DataHoraAtual.Year, DataHoraAtual.Month, 1)
        dtDataFim = DateSerial(DataHoraAtual.Year, DataHoraAtual.Month, System.DateTime.DaysInMonth(DataHoraAtual.Year, DataHoraAtual.Month))

        ' OBTEM O VALOR DO DOCUMENTO CONFORME GRUPO E FASE

        strFase = Microsoft.VisualBasic.Left(fase, 1)

        strSql = "SELECT `codigos`.`valor`, `codigos`.`num` "
        strSql &= "FROM " & classPrincipal.strBD_FatWin & ".`codigos` "
        ' The last digit is 4 for group A, whatever the phase. Otherwise a phase starting with "M"
        ' gives 1, "B" gives 2, and anything else, including an empty phase, gives 3. Only grupo
        ' is upper-cased, so the phase letter is matched case-sensitively. For example, group "B"
        ' with a phase starting "B" selects num '9040000062'.
        strSql &= "WHERE `codigos`.`num` = '904000006" & IIf(UCase(grupo) = "A", 4, IIf(strFase = "M", 1, IIf(strFase = "B", 2, 3))) & "' "
        ' When several price rows share a code, the one with the latest datanova wins.
        strSql &= "ORDER BY `datanova` DESC "
        strSql &= "LIMIT 1 "

        If classMySQL.Consultar(strSql, rec) Then
            If rec.RecordCount > 0 Then
                dblValorDoc = rec.Fields("valor").Value.Replace(".", ",")
                strCodigoDoc = rec.Fields("num").Value.ToString()
                strSql = "INSERT INTO " & classPrincipal.strBD_FatWin & ".`taxas` SET "
                strSql &= "`zona` = '" & EscaparTextoSql(Zona) & "', "
                strSql &= "`livro` = '" & EscaparTextoSql(Livro) & "', "
                strSql &= "`conta` = '" & EscaparTextoSql(Conta) & "', "
                ' GetConsRegFatwin returns 0 when no matching billing unit exists, so the row is
                ' still inserted, with cons_id 0.
                strSql &= "`cons_id` = " & GetConsRegFatwin(unid_id_fatwin, grupo) & ", "
                strSql &= "`unid_id` = " & unid_id_fatwin & ", "
                strSql &= "`codigo` = '" & EscaparTextoSql(strCodigoDoc) & "', "
                strSql &= "`valor` = " & Replace(dblValorDoc, ",", ".") & ", "
                strSql &= "`dt_ini` = '" & Format(dtDataInicio, "yyyy-MM-dd") & "', "
                strSql &= "`dt_fim` = '" & Format(dtDataFim, "yyyy-MM-dd") & "', "
                ' The reference month is mesano_fat when it is not blank, otherwise mesano.
                strSql &= "`ref` = '" & EscaparTextoSql(IIf(mesano_fat.Trim = "", mesano, mesano_fat)) & "' "
                If classMySQL.Executar(strSql) Then
                    ' The incoming Historico value is discarded and replaced. Because it is ByVal,
                    ' the caller never sees the new text.
                    Historico = "GERADA E COBRADA 2ª VIA DA FATURA " & numero_nf.Replace(".", "") & " - " _
                                & IIf(mesano_fat.Trim = "", mesano, mesano_fat) & " EM " _
                                & Format(classPrincipal.GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(classPrincipal.GetDataHoraMySQL(), "HH:mm:ss")
                    Call modPrincipal.atualizaHistoricoUnidade(codUc, UCase(grupo), Historico)
                    ' Only the first letter of grupo is passed on for the billing-side history.
                    Call atualizaHistoricoFatwin(unid_id_fatwin, Microsoft.VisualBasic.Mid(grupo, 1, 1), Historico)
                End If
            End If
            ' The recordset is closed only when Consultar succeeded.
            rec.Close()
        End If


    End Sub

    ''' <summary>
    ''' Stamps the invoice row, matched by number without dots and by mesano, with the reason, the
    ''' current user's name and today's date, and then writes history. No fee is inserted here. The
    ''' result of the update is ignored, so history is written even when no row matched.
    ''' </summary>
    Public Sub ConfirmaImpressaoSegundaVia(ByVal motivo As String, ByVal numero_nf As String, ByVal mesano As String, ByVal codUc As String, ByVal grupo As String)
        Dim strSql As String = "", sMsg As String = ""

        strSql = ""
        strSql &= "UPDATE " & classPrincipal.strBD_FatWin & ".`nf` SET "
        strSql &= "       `motivosegvia`  = '" & EscaparTextoSql(motivo) & "', "
        strSql &= "       `usuariosegvia` = '" & EscaparTextoSql(classPrincipal.usuario.nome) & "', "
        strSql &= "       `datasegvia`    = '" & Format(classPrincipal.GetDataHoraMySQL(), "yyyy-MM-dd") & "' "
        strSql &= " WHERE `numnf`  = '" & EscaparTextoSql(numero_nf.Replace(".", "")) & "' "
        strSql &= " AND `mesano` = '" & EscaparTextoSql(mesano) & "' "
        classMySQL.Executar(strSql)
        sMsg = "GERADA 2ª VIA DA FATURA " & numero_nf.Replace(".", "") & " - " & mesano & " EM " _
                            & Format(classPrincipal.GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(classPrincipal.GetDataHoraMySQL(), "HH:mm:ss")
        Call modPrincipal.atualizaHistoricoUnidade(codUc, UCase(grupo), sMsg)
        Call atualizaHistoricoFatwin(codUc, Microsoft.VisualBasic.Mid(grupo, 1, 1), sMsg)

    End Sub
    ''' <summary>
    ''' The mode argument is 2 when pCriterio is not blank, otherwise 1 if ImpCodBarras is set,
    ''' otherwise 0. Dots are removed from the invoice number before dispatch.
    ''' </summary>
    Public Sub ImprimirFaturas(ByVal tipoImpressao As String, ByVal numero_nf As String, ByVal mesano As String, ByVal grupo As String, ByVal pFormOrigem As System.Windows.Forms.Form, Optional ByVal ImpCodBarras As Boolean = False, Optional ByVal pCriterio As String = "", Optional ByVal mesano_fat As String = "")


        Select Case Microsoft.VisualBasic.Left(grupo, 1)

            Case "B"
                Select Case classPrincipal.intIdEmpresa
                    ' In group B, company 204 uses its own invoice routine and every other company
                    ' uses the common group B routine.
                    Case 204
                        GeraFaturaGrupoB_Pritavex(tipoImpressao, numero_nf.Replace(".", ""), mesano, pFormOrigem, IIf(pCriterio.Trim <> "", 2, IIf(ImpCodBarras, 1, 0)), pCriterio)
                    Case Else
                        ImprimirFaturaGrupoB(tipoImpressao, numero_nf.Replace(".", ""), mesano, pFormOrigem, IIf(pCriterio.Trim <> "", 2, IIf(ImpCodBarras, 1, 0)), pCriterio)
                End Select


            ' Any first letter other than "B", including an empty grupo, is printed as group A,
            ' and that routine receives the full grupo.
            Case Else
                Call ImprimirFaturaGrupoA(tipoImpressao, numero_nf.Replace(".", ""), mesano, grupo, pFormOrigem, pCriterio)

        End Select


    End Sub

    ''' <summary>
    ''' Appends Mensagem to the unit's billing history, treating NULL as empty. The "\r\n" inside
    ''' MySQL double quotes adds CR LF only when the existing history is not blank. Because the
    ''' message is wrapped in double quotes, EscaparTextoSql also escapes double quotes.
    ''' </summary>
    Public Sub atualizaHistoricoFatwin(ByVal codUc As Long, ByVal grupo As String, ByVal Mensagem As String)
        Dim strSql As String

        strSql = "UPDATE " & classPrincipal.strBD_FatWin & ".uc_faturamento    SET historico = CONCAT(IFNULL(historico, ''), IF(historico IS NULL OR LENGTH(TRIM(historico)) = 0, '', CONVERT(" & Chr(34) & "\r\n" & Chr(34) & " USING latin1)), CONVERT(""" & EscaparTextoSql(Mensagem) & """ USING latin1))  " & _
                            "WHERE unid_id = " & codUc & " "
        classMySQL.Executar(strSql)

    End Sub

    ''' <summary>
    ''' Returns the cons_id of the `uc_faturamento` row whose id and grupo match. It returns 0 when
    ''' the query fails, no row matches, the value is NULL or any exception is raised.
    ''' </summary>
    Public Function GetConsRegFatwin(ByVal alngUnidId_Fatwin As Long, ByVal astrGrupo As String) As Long
        Dim alngConsID As Long = 0
        Dim strSql As String = ""
        Dim rec As New ADODB.Recordset

        Try
            strSql += " SELECT `cons_id` "
            strSql += " FROM " & classPrincipal.strBD_FatWin & ".`uc_faturamento` "
            strSql += " WHERE `id` = " & alngUnidId_Fatwin & " "
            strSql += "   AND `grupo` = '" & EscaparTextoSql(astrGrupo) & "' "
            strSql += " LIMIT 0, 1 "

            If (classMySQL.Consultar(strSql, rec)) Then
                With rec
                    ' The recordset is closed only if it was actually opened.
                    If (.State = ADODB.ObjectStateEnum.adStateOpen) Then
                        If (.RecordCount > 0) Then
                            alngConsID = IIf(IsDBNull(.Fields("cons_id").Value), 0, .Fields("cons_id").Value)
                        End If
                        .Close()
                    End If
                End With
            End If

            Return alngConsID

        Catch ex As Exception
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Charges a service-order fee. It reads the order, then the local unit, maps the order's class
    ''' description and the unit's group and phase to a price code, and inserts the fee. If the
    ''' order's new-connection field passes ValidarCampo, it exits before charging anything.
    ''' </summary>
    Public Sub CobraServicoFatD(ByVal pProtocolo As String, ByVal pSubProtocolo As String)
        Dim strSql As String = "", strGrupo = "", strSubClasse As String = "", strFase As String = ""
        Dim lngUCId As Integer = 0, strZona As String = "", strLivro As String = "", strConta As String = ""
        Dim rec As New ADODB.Recordset, strCodigo As String = "",
            strCodigoDoc As String = ""
        Dim dblValorDoc As Double = 0
        Dim DataHoraAtual As Date, dtDataInicio As Date, dtDataFim As Date
        Dim strGrupoLeitura = "", sMsg As String = ""
        Dim intIdxFase As Integer, strDescricao As String = ""
        Dim alngUCIdFatwin As Integer = 0, lngConsumidor As Integer, valor

        DataHoraAtual = Format(classPrincipal.GetDataHoraMySQL(), "dd/MM/yyyy")

        ' Only company 204 moves the window to the next month. For example, on 10/07 it charges
        ' 01/08–31/08, while other companies charge 01/07–31/07.
        If classPrincipal.intIdEmpresa = 204 Then DataHoraAtual = DataHoraAtual.AddMonths(1)

        dtDataInicio = DateSerial(DataHoraAtual.Year, DataHoraAtual.Month, 1)
        dtDataFim = DateSerial(DataHoraAtual.Year, DataHoraAtual.Month, System.DateTime.DaysInMonth(DataHoraAtual.Year, DataHoraAtual.Month))

        strSql = "SELECT os.id_uc, os.id_class_comercial, os.uc_nova_ligacao "
        strSql &= "FROM os LEFT JOIN uc ON (os.id_uc = uc.id) LEFT JOIN uc_nova_ligacao ON (os.id_uc = uc_nova_ligacao.id) "
        strSql &= "WHERE os.id = '" & EscaparTextoSql(pProtocolo) & "' "
        strSql &= "AND os.id_sub = '" & EscaparTextoSql(pSubProtocolo) & "' "

        If classMySQL.Consultar(strSql, rec) Then
            If rec.RecordCount > 0 Then

                valor = rec.Fields("uc_nova_ligacao") : If classPrincipal.ValidarCampo(valor) Then rec.Close() : Exit Sub

                valor = rec.Fields("id_uc") : lngUCId = classPrincipal.ValidarCampo(valor)

                valor = rec.Fields("id_class_comercial") : strDescricao = classPrincipal.ValidarCampo(valor)

            End If
            rec.Close()
        End If

        ' If the order was not found, lngUCId is still 0 and the query searches for id 0.
        strSql = "SELECT id_consumidor, nome, grupo, descricao_classe as sub_classe, tipo_fase, zlc, unid_id_fatwin FROM uc WHERE id = " & lngUCId
        If classMySQL.Consultar(strSql, rec) Then
            If rec.RecordCount > 0 Then

                valor = rec.Fields("grupo") : strGrupo = classPrincipal.ValidarCampo(valor)

                valor = rec.Fields("sub_classe") : strSubClasse = classPrincipal.ValidarCampo(valor)

                valor = rec.Fields("tipo_fase") : strFase = classPrincipal.ValidarCampo(valor)

                valor = rec.Fields("zlc") : strZona = Microsoft.VisualBasic.Left(classPrincipal.ValidarCampo(valor), 3)

                valor = rec.Fields("zlc") : strLivro = Mid(classPrincipal.ValidarCampo(valor), 4, 2)

                valor = rec.Fields("zlc") : strConta = Microsoft.VisualBasic.Right(classPrincipal.ValidarCampo(valor), 6)

                ' Val gives 0 for a non-numeric or empty id, which then flows into
                ' GetConsRegFatwin and the insert.
                alngUCIdFatwin = Val(rec.Fields("unid_id_fatwin").Value.ToString)

                valor = rec.Fields("id_consumidor") : lngConsumidor = Microsoft.VisualBasic.Right(classPrincipal.ValidarCampo(valor), 6)

            End If
            rec.Close()
        End If

        strGrupoLeitura = Microsoft.VisualBasic.Left(strFase, 1)

        ' This mapping differs from CobraSegundaVia. Here only "T" gives 3, and any other phase
        ' letter leaves 0, and strGrupo is compared case-sensitively.
        Select Case strGrupo
            Case "A"
                intIdxFase = 4

            Case "B"
                Select Case strGrupoLeitura
                    Case "M"
                        intIdxFase = 1
                    Case "B"
                        intIdxFase = 2
                    Case "T"
                        intIdxFase = 3
                End Select

        End Select

        ' Each description selects a base code and the label used in the history text. For
        ' example, "30.02.01" with group B and a phase starting "M" produces code "9040000041".
        Select Case strDescricao
            Case "30.01.01"
                strCodigoDoc = "904000001"
                sMsg = "VISTORIA DE UNIDADE CONSUMIDORA"
            Case "30.07"
                strCodigoDoc = "904000002"
                sMsg = "AFERIÇÃO DE MEDIDOR"
            Case "20.06"
                strCodigoDoc = "904000003"
                sMsg = "VERIFICAÇÃO DE NÍVEL DE TENSÃO"
            Case "30.02.01"
                strCodigoDoc = "904000004"
                sMsg = "RELIGAÇÃO NORMAL"
            Case "30.02.02"
                strCodigoDoc = "904000005"
                sMsg = "RELIGAÇÃO DE URGÊNCIA"
            Case "30.05"
                strCodigoDoc = "904000006"
                sMsg = "EMISSÃO DE SEGUNDA VIA DE FATURA"
            Case "30.12.06"
                strCodigoDoc = "904000011"
                sMsg = "DESLIGAMENTO PROGRAMADO"
            Case "30.12.07"
                strCodigoDoc = "904000012"
                sMsg = "RELIGAÇÃO PROGRAMADA"
        End Select

        ' intIdxFase stays 0 when the group is neither A nor B, or when a group B phase does not
        ' start with M, B or T. An unmapped description leaves strCodigoDoc empty, so the code
        ' becomes just that digit. If no `codigos` row has that num, nothing is charged and no
        ' history is written.
        strCodigoDoc &= intIdxFase

        strSql = "SELECT `codigos`.`valor`, `codigos`.`num` "
        strSql &= "FROM " & classPrincipal.strBD_FatWin & ".`codigos` "
        strSql &= "WHERE `codigos`.`num` = '" & strCodigoDoc & "' "
        strSql &= "ORDER BY `datanova` DESC "
        strSql &= "LIMIT 1 "
        If classMySQL.Consultar(strSql, rec) Then
            If rec.RecordCount > 0 Then
                dblValorDoc = rec.Fields("valor").Value.ToString().Replace(".", ",")
                strCodigo = rec.Fields("num").Value.ToString()
                strSql = "INSERT INTO " & classPrincipal.strBD_FatWin & ".`taxas` SET "
                strSql &= "`zona` = '" & EscaparTextoSql(strZona) & "', "
                strSql &= "`livro` = '" & EscaparTextoSql(strLivro) & "', "
                strSql &= "`conta` = '" & EscaparTextoSql(strConta) & "', "
                strSql &= "`cons_id` = " & GetConsRegFatwin(alngUCIdFatwin, strGrupo) & ", "
                strSql &= "`unid_id` = " & alngUCIdFatwin & ", "
                strSql &= "`codigo` = '" & EscaparTextoSql(strCodigo) & "', "
                strSql &= "`valor` = " & Replace(dblValorDoc, ",", ".") & ", "
                strSql &= "`dt_ini` = '" & Format(dtDataInicio, "yyyy-MM-dd") & "', "
                strSql &= "`dt_fim` = '" & Format(dtDataFim, "yyyy-MM-dd") & "', "
                ' The reference is always the current month as "MM/yyyy", even when company 204
                ' shifts the fee window forward.
                strSql &= "`ref` = '" & Format(classPrincipal.GetDataHoraMySQL(), "MM/yyyy") & "' "
                If classMySQL.Executar(strSql) Then

                    sMsg = "TAXA DE " & sMsg & " COBRADA EM " & Format(classPrincipal.GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(classPrincipal.GetDataHoraMySQL(), "HH:mm:ss")
                    ' Local history is keyed by the local unit id, and billing history by the
                    ' billing unit id read from `unid_id_fatwin`.
                    Call modPrincipal.atualizaHistoricoUnidade(lngUCId, UCase(strGrupo), sMsg)
                    Call atualizaHistoricoFatwin(alngUCIdFatwin, Microsoft.VisualBasic.Mid(strGrupo, 1, 1), sMsg)

                End If
            End If
            rec.Close()

        End If

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing. Backslashes are doubled first, so the backslashes added before
    ''' single and double quotes are not doubled again. For example, O'Brien becomes O\'Brien.
    ''' </summary>
    Private Function EscaparTextoSql(ByVal valor As String) As String
        If valor Is Nothing Then Return ""
        Return valor.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

End Module
