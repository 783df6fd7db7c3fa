' Charges service and second-copy fees by inserting rows into the FatWin `taxas` table, records a
' confirmed second-copy print on the `nf` row, and routes invoice printing by group and company.
' Both charging routines take the same path. They take the month after the open billing month as
' the fee's validity range, look up the newest price for a fee code in `codigos`, and resolve the
' FatWin consumer through GetConsRegFatwin. They then insert the fee and, only when the insert
' succeeds, append a line to the unit history and, through atualizaHistoricoFatwin, to
' `uc_faturamento.historico`. Every statement is built as text with backslashes and quotes escaped
' by hand and run through classMySQL, with the FatWin schema name taken from strBD_FatWin.
Imports Modulos
Imports Modulos.classPrincipal

Partial Module modImpressaoFatwin

#Region "FATURAS - IMPRESSÃO - FATWIN - Cobrar Segunda Via"

    'Cobra a taxa de segunda via da fatura
    Public Sub CobraSegundaVia(ByVal numero_nf As String, ByVal mesano As String, ByVal zlc As String, ByVal grupo As String, ByVal fase As String, ByVal codConsumidor As String, ByVal codUc As String, ByVal Historico As String, ByVal unid_id_fatwin As Integer, Optional ByVal mesano_fat As String = "")
        ' zlc is split by position: characters 1-3 are the zone, 4-5 the book and the last six the
        ' account, so an 11-character value splits cleanly while a shorter one makes the parts
        ' overlap.
        Dim Taxa_ZONA As String = Left(zlc, 3)
        Dim Taxa_LIVRO As String = Mid(zlc, 4, 2)
        Dim Taxa_CONTA As String = Right(zlc, 6)
        ' CLng raises an error on a non-numeric codConsumidor; a consumer with no FatWin
        ' registration comes back as 0, which selects the fallback further down.
        Dim _cons_id As Long = modImpressaoFatwin.GetConsRegFatwin(CLng(codConsumidor))
        Dim Taxa_CODIGO As String = ""
        Dim Taxa_NUM As String = ""
        Dim Taxa_VALOR As Double = 0

        ' Variáveis para controle de competência
        Dim dtmCompetenciaFaturada As DateTime
        Dim dtm1aCompetenciaAberta As DateTime
        Dim dtm2aCompetenciaAberta As DateTime

        Dim sql As String = ""
        Dim Tabela As New ADODB.Recordset

        ' The fee is valid for the whole month after the open billing month; an open month of
        ' March gives dt_ini of the 1st of April and dt_fim of the 30th of April.
        dtmCompetenciaFaturada = CDate(Format(classPrincipal.GetMesFaturamentoAberto(), "dd/MM/yyyy"))
        dtmCompetenciaFaturada = dtmCompetenciaFaturada.AddMonths(1)
        dtm1aCompetenciaAberta = DateSerial(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month, 1)
        dtm2aCompetenciaAberta = DateSerial(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month, DateTime.DaysInMonth(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month))

        ' Only the first letter of the phase type picks the price tier.
        Taxa_CODIGO = Left(fase, 1)
        'Localiza o valor da taxa
        sql = "SELECT `codigos`.`valor`, `codigos`.`num` "
        sql = sql & "FROM " & strBD_FatWin & ".`codigos` "
        ' Second-copy code 904000006 plus a tier digit: group A (case-insensitive) gives 4,
        ' otherwise a phase starting with M gives 1, B gives 2 and any other letter gives 3;
        ' unlike CobraServico, there is no 0 tier here.
        sql = sql & "WHERE `codigos`.`num` = '904000006" & IIf(UCase(grupo) = "A", 4, IIf(Taxa_CODIGO = "M", 1, IIf(Taxa_CODIGO = "B", 2, 3))) & "' "
        ' Several price rows can share a code, and the newest `datanova` is taken as the current
        ' price.
        sql = sql & "ORDER BY `datanova` DESC "
        sql = sql & "LIMIT 1 "
        If classMySQL.Consultar(sql, Tabela, True, True) Then
            If Tabela.RecordCount > 0 Then
                ' The dot is turned into a comma before the implicit conversion to Double, which
                ' reads the text under the current culture; the INSERT turns the comma back into a
                ' dot for MySQL.
                Taxa_VALOR = Tabela.Fields("valor").Value.ToString().Replace(".", ",")
                Taxa_NUM = Tabela.Fields("num").Value.ToString

                sql = "INSERT INTO " & strBD_FatWin & ".`taxas` SET "
                sql = sql & "`zona` = '" & Replace(Replace(Taxa_ZONA, "\", "\\"), "'", "\'") & "', "
                sql = sql & "`livro` = '" & Replace(Replace(Taxa_LIVRO, "\", "\\"), "'", "\'") & "', "
                sql = sql & "`conta` = '" & Replace(Replace(Taxa_CONTA, "\", "\\"), "'", "\'") & "', "

                ' Without a FatWin consumer or FatWin unit, the raw consumer code is stored and
                ' the row is flagged with `sit` = '*'.
                If _cons_id = 0 Or unid_id_fatwin = 0 Then
                    sql = sql & "`cons_id` = " & CLng(codConsumidor) & ", "
                    sql = sql & "`sit` = '*', "
                Else
                    sql = sql & "`cons_id` = " & _cons_id & ", "
                End If

                sql = sql & "`unid_id` = " & unid_id_fatwin & ", "
                sql = sql & "`codigo` = '" & Replace(Replace(Taxa_NUM, "\", "\\"), "'", "\'") & "', "
                sql = sql & "`valor` = " & Replace(Taxa_VALOR, ",", ".") & ", "
                sql = sql & "`dt_ini` = '" & Format(dtm1aCompetenciaAberta, "yyyy-MM-dd") & "', "
                sql = sql & "`dt_fim` = '" & Format(dtm2aCompetenciaAberta, "yyyy-MM-dd") & "', "
                ' The reference month is mesano_fat when it is given and not blank, otherwise
                ' mesano.
                sql = sql & "`ref` = '" & Replace(Replace(CStr(IIf(mesano_fat.Trim = "", mesano, mesano_fat)), "\", "\\"), "'", "\'") & "' "
                ' History is written only when the fee row was inserted, so a failed insert leaves
                ' no trace in either history.
                If classMySQL.Executar(sql, True, True, 0) Then
                    ' The incoming Historico argument is replaced here; being ByVal, the new text
                    ' does not reach the caller. Date and time come from the database server
                    ' clock.
                    Historico = "GERADA E COBRADA 2ª VIA DA FATURA " & numero_nf.Replace(".", "") & " - " & IIf(mesano_fat.Trim = "", mesano, mesano_fat) & " EM " & Format(GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL(), "HH:mm:ss")
                    'Histórico da unidade
                    modPrincipal.atualizaHistoricoUnidade(codUc, UCase(grupo), Historico)
                    ' The FatWin history row is addressed by unid_id_fatwin, and only the first
                    ' letter of the group is passed.
                    atualizaHistoricoFatwin(unid_id_fatwin, Mid(grupo, 1, 1), Historico)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stamps the reason, the logged-in user's name and the server date on the `nf` row of the
    ''' invoice, then logs the second copy in both histories without charging any fee.
    ''' </summary>
    Public Sub ConfirmaImpressaoSegundaVia(ByVal motivo As String, ByVal numero_nf As String, ByVal mesano As String, ByVal codUc As String, ByVal grupo As String)
        'Deve confirmar a impressão de 2via, caso tenha sido realmente impressa
        Dim sql As String = ""
        Dim Historico As String = ""

        'Coloca nome usuário e hora
        sql = ""
        sql = sql & "UPDATE " & strBD_FatWin & ".`nf` SET "
        sql = sql & "       `motivosegvia`  = '" & Replace(Replace(motivo, "\", "\\"), "'", "\'") & "', "
        sql = sql & "       `usuariosegvia` = '" & Replace(Replace(CStr(usuario.nome), "\", "\\"), "'", "\'") & "', "
        sql = sql & "       `datasegvia`    = '" & Format(GetDataHoraMySQL(), "yyyy-MM-dd") & "' "
        ' Dots are stripped from the invoice number, so "1.234" matches a stored "1234".
        sql = sql & " WHERE `numnf`  = '" & Replace(Replace(numero_nf.Replace(".", ""), "\", "\\"), "'", "\'") & "' "
        sql = sql & " AND `mesano` = '" & Replace(Replace(mesano, "\", "\\"), "'", "\'") & "' "
        ' The update's result is not checked: the history lines below are written even when the
        ' update fails or matches no row.
        classMySQL.Executar(sql, True, True, 0)
        Historico = "GERADA 2ª VIA DA FATURA " & numero_nf.Replace(".", "") & " - " & mesano & " EM " & Format(GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL(), "HH:mm:ss") & ""

        'Histórico da unidade
        modPrincipal.atualizaHistoricoUnidade(codUc, UCase(grupo), Historico)
        ' codUc is a String here and is converted implicitly to the Long id that
        ' atualizaHistoricoFatwin expects.
        atualizaHistoricoFatwin(codUc, Mid(grupo, 1, 1), Historico)
    End Sub

#End Region

#Region "FATURAS - IMPRESSÃO - FATWIN - ImprimirFaturas"

    ''' <summary>
    ''' A group starting with "B" goes to a group-B printer, and every other group goes to the
    ''' group-A printer; the invoice number always has its dots removed first.
    ''' </summary>
    Public Sub ImprimirFaturas(ByVal tipoImpressao As String, ByVal numero_nf As String, ByVal mesano As String, ByVal grupo As String, pFormOrigem As Form, Optional ImpCodBarras As Boolean = False, Optional pCriterio As String = "", Optional mesano_fat As String = "")
        If Left(grupo, 1) = "B" Then
            Select Case intIdEmpresa
                ' Company id 204 uses the group-B routine from modImpressaoFatD; every other
                ' company uses this module's routine.
                Case 204
                    ' Print mode is 2 when a criterion is given, else 1 when bar codes are
                    ' requested, else 0, so a non-blank criterion overrides ImpCodBarras.
                    modImpressaoFatD.GeraFaturaGrupoB_Pritavex(tipoImpressao, numero_nf.Replace(".", ""), mesano, pFormOrigem, IIf(pCriterio.Trim <> "", 2, IIf(ImpCodBarras, 1, 0)), pCriterio)

                Case Else
                    modImpressaoFatwin.ImprimirFaturaGrupoB(tipoImpressao, numero_nf.Replace(".", ""), mesano, pFormOrigem, IIf(pCriterio.Trim <> "", 2, IIf(ImpCodBarras, 1, 0)), pCriterio)
            End Select

        Else
            ' The group-A path receives the full group text and the criterion but no bar-code
            ' mode.
            modImpressaoFatwin.ImprimirFaturaGrupoA(tipoImpressao, numero_nf.Replace(".", ""), mesano, grupo, pFormOrigem, pCriterio)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Appends Mensagem as a new line to `historico` of the `uc_faturamento` row whose id is codUc.
    ''' </summary>
    Public Sub atualizaHistoricoFatwin(ByVal codUc As Long, ByVal grupo As String, ByVal Mensagem As String)
        ' A CR LF separator is added only when the existing history has non-blank text. A NULL or
        ' blank history becomes just the message, while "X" becomes "X", CR LF, then the message.
        ' The message sits in a double-quoted MySQL literal, so backslashes and double quotes are
        ' escaped, and it is converted to latin1.
        Dim sql = "UPDATE " & strBD_FatWin & ".uc_faturamento " & "   SET historico = CONCAT(IFNULL(historico, ''), IF(historico IS NULL OR LENGTH(TRIM(historico)) = 0, '', CONVERT(""\r\n"" USING latin1)), CONVERT(""" & Replace(Replace(Mensagem, "\", "\\"), """", "\""") & """ USING latin1)) " & " WHERE id = " & codUc & " "

        classMySQL.Executar(sql, True, True, 0)
    End Sub

    ''' <summary>
    ''' Returns the FatWin consumer registration stored on a local `consumidor` row, or 0 when there
    ''' is no row, the value is NULL, the query fails, the recordset is not open or an error is
    ''' raised.
    ''' </summary>
    Public Function GetConsRegFatwin(ByVal id_consumidor As Long) As Long
        Dim consregfatwin As Long = 0
        Dim sql As String = ""
        Dim tabela As New ADODB.Recordset
        Try
            ' This table is read without the strBD_FatWin prefix, so it comes from the
            ' connection's default schema.
            sql = sql & " SELECT IFNULL(`consreg_fatwin`, 0) AS `consreg_fatwin`"
            sql = sql & " FROM `consumidor` "
            sql = sql & " WHERE `id` = " & id_consumidor & " "
            sql = sql & " LIMIT 0, 1 "
            If classMySQL.Consultar(sql, tabela, True, True) Then
                With tabela
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' IFNULL in the query already maps NULL to 0; the IsDBNull check
                            ' repeats that guard on the client side.
                            consregfatwin = IIf(IsDBNull(.Fields("consreg_fatwin").Value), 0, .Fields("consreg_fatwin").Value)
                        End If
                        .Close()
                    End If
                End With
            End If
            Return consregfatwin

        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns `cons_id` of the FatWin unit matching both id and group, with the same 0 result for
    ''' every missing or failing case as the overload above.
    ''' </summary>
    Public Function GetConsRegFatwin(ByVal alngUnidId_Fatwin As Long, ByVal astrGrupo As String) As Long
        Dim consregfatwin As Long = 0
        Dim sql As String = ""
        Dim tabela As New ADODB.Recordset
        Try
            sql = sql & " SELECT `cons_id` "
            sql = sql & " FROM " & strBD_FatWin & ".`uc_faturamento` "
            sql = sql & " WHERE `id` = " & alngUnidId_Fatwin & " "
            sql = sql & "   AND `grupo` = '" & Replace(Replace(astrGrupo, "\", "\\"), "'", "\'") & "' "
            sql = sql & " LIMIT 0, 1 "
            If classMySQL.Consultar(sql, tabela, True, True) Then
                With tabela
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            consregfatwin = IIf(IsDBNull(.Fields("cons_id").Value), 0, .Fields("cons_id").Value)
                        End If
                        .Close()
                    End If
                End With
            End If
            Return consregfatwin


        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Charges the fee for a service order identified by protocol and sub-protocol, choosing the
    ''' fee code from the order's commercial class and the unit's group and phase.
    ''' </summary>
    Public Sub CobraServico(ByVal pProtocolo As String, ByVal pSubProtocolo As String)
        Dim sql As String = ""
        Dim grupo As String = ""
        Dim sub_classe As String = ""
        Dim fase As String = ""
        Dim codUc As Integer = 0
        Dim Tabela As New ADODB.Recordset
        Dim cod_servico As String = ""
        Dim cod_servico_fat As String = ""
        Dim vlr_servico As Double = 0

        ' Variáveis para controle de competência
        Dim dtmCompetenciaFaturada As DateTime
        Dim dtm1aCompetenciaAberta As DateTime
        Dim dtm2aCompetenciaAberta As DateTime

        Dim taxa_ZONA As String = ""
        Dim taxa_LIVRO As String = ""
        Dim taxa_CONTA As String = ""
        Dim unid_id_fatwin As Integer
        Dim taxa_CONS As Integer
        Dim consreg_fatwin As Integer
        Dim taxa_CODIGO As String = ""
        Dim faseId As Integer = 0

        Dim descServico As String = ""
        Dim idUnidClassCom As String = ""

        dtmCompetenciaFaturada = CDate(Format(classPrincipal.GetMesFaturamentoAberto(), "dd/MM/yyyy"))
        dtmCompetenciaFaturada = dtmCompetenciaFaturada.AddMonths(1)
        dtm1aCompetenciaAberta = DateSerial(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month, 1)
        dtm2aCompetenciaAberta = DateSerial(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month, DateTime.DaysInMonth(dtmCompetenciaFaturada.Year, dtmCompetenciaFaturada.Month))

        ' The joins only expose `uc_nova_ligacao` alongside the order; if no order matches, codUc
        ' stays 0 and the unit lookup below finds no row.
        sql = "SELECT os.id_uc, os.id_class_comercial, os.uc_nova_ligacao "
        sql = sql & "FROM os LEFT JOIN uc ON (os.id_uc = uc.id) LEFT JOIN uc_nova_ligacao ON (os.id_uc = uc_nova_ligacao.id) "
        sql = sql & "WHERE os.id = '" & Replace(Replace(pProtocolo, "\", "\\"), "'", "\'") & "' "
        sql = sql & "AND os.id_sub = '" & Replace(Replace(pSubProtocolo, "\", "\\"), "'", "\'") & "' "
        If classMySQL.Consultar(sql, Tabela, True, True) Then
            With Tabela
                If .RecordCount > 0 Then
                    ' Orders for which ValidarCampo yields a true value for `uc_nova_ligacao` end
                    ' here with nothing charged.
                    If ValidarCampo(.Fields("uc_nova_ligacao"), "") Then Exit Sub
                    codUc = ValidarCampo(.Fields("id_uc"), "")
                    idUnidClassCom = ValidarCampo(.Fields("id_class_comercial"), "")
                End If
                .Close()
            End With
        End If

        ' The same recordset object is reused for each query, which is why every block closes it
        ' after reading.
        sql = "SELECT id_consumidor, nome, grupo, descricao_classe as sub_classe, tipo_fase, zlc, unid_id_fatwin FROM uc WHERE id = " & codUc
        If classMySQL.Consultar(sql, Tabela, True, True) Then
            With Tabela
                If .RecordCount > 0 Then
                    grupo = ValidarCampo(.Fields("grupo"), "")
                    sub_classe = ValidarCampo(.Fields("sub_classe"), "")
                    fase = ValidarCampo(.Fields("tipo_fase"), "")
                    taxa_ZONA = Left(ValidarCampo(.Fields("zlc"), ""), 3)
                    taxa_LIVRO = Mid(ValidarCampo(.Fields("zlc"), ""), 4, 2)
                    taxa_CONTA = Right(ValidarCampo(.Fields("zlc"), ""), 6)
                    ' Val turns a NULL or non-numeric unit id into 0, which later triggers the
                    ' `sit` = '*' fallback.
                    unid_id_fatwin = Val((.Fields("unid_id_fatwin").Value).ToString)
                    ' Only the last six characters of the consumer id are kept and converted to
                    ' Integer; an id of 1234567 becomes 234567.
                    taxa_CONS = Right(ValidarCampo(.Fields("id_consumidor"), ""), 6)
                End If
                .Close()
            End With
        End If

        taxa_CODIGO = Left(fase, 1)

        ' faseId stays 0 when the group is neither A nor B, or the phase starts with none of M, B, T. In that
        ' case the fee code ends in 0.
        If grupo = "A" Then : faseId = 4 : End If
        If grupo = "B" Then
            If taxa_CODIGO = "M" Then : faseId = 1 : End If
            If taxa_CODIGO = "B" Then : faseId = 2 : End If
            If taxa_CODIGO = "T" Then : faseId = 3 : End If
        End If

        'Localiza o tipo de cobrança
        Select Case idUnidClassCom
            ' Each commercial class maps to a base fee code and a description for the history;
            ' 30.07 and 20.11 share the meter-check code. An unlisted class leaves the base empty,
            ' so the lookup searches for the bare tier digit, such as "4".
            Case "30.01.01"
                cod_servico = "904000001" : descServico = "VISTORIA DE UNIDADE CONSUMIDORA"
            Case "30.07"
                cod_servico = "904000002" : descServico = "AFERIÇÃO DE MEDIDOR"
            Case "20.06"
                cod_servico = "904000003" : descServico = "VERIFICAÇÃO DE NÍVEL DE TENSÃO"
            Case "30.02.01"
                cod_servico = "904000004" : descServico = "RELIGAÇÃO NORMAL"
            Case "30.02.02"
                cod_servico = "904000005" : descServico = "RELIGAÇÃO DE URGÊNCIA"
            Case "30.05"
                cod_servico = "904000006" : descServico = "EMISSÃO DE SEGUNDA VIA DE FATURA"
            Case "30.12.06"
                cod_servico = "904000011" : descServico = "DESLIGAMENTO PROGRAMADO"
            Case "30.12.07"
                cod_servico = "904000012" : descServico = "RELIGAÇÃO PROGRAMADA"
            Case "20.11"
                cod_servico = "904000002" : descServico = "AFERIÇÃO DE MEDIDOR"

        End Select
        ' For example, class 30.02.01 with group B and a phase starting with M gives "904000004" &
        ' 1 = "9040000041".
        cod_servico = cod_servico & faseId

        'Localiza o valor da taxa
        sql = "SELECT replace(IFNULL(`codigos`.`valor`,0),',','.')+0 `valor`, `codigos`.`num` "
        sql = sql & "FROM " & strBD_FatWin & ".`codigos` "
        sql = sql & "WHERE `codigos`.`num` = '" & cod_servico & "' "
        sql = sql & "ORDER BY `datanova` DESC "
        sql = sql & "LIMIT 1 "

        If classMySQL.Consultar(sql, Tabela, True, True) Then
            If Tabela.RecordCount > 0 Then
                vlr_servico = IIf(IsDBNull(Tabela.Fields("valor").Value), 0, Tabela.Fields("valor").Value)
                cod_servico_fat = Tabela.Fields("num").Value.ToString
                ' The FatWin registration is looked up with the truncated six-digit consumer id.
                consreg_fatwin = GetConsRegFatwin(taxa_CONS)

                sql = "INSERT INTO " & strBD_FatWin & ".`taxas` SET "
                sql = sql & "`zona` = '" & Replace(Replace(taxa_ZONA, "\", "\\"), "'", "\'") & "', "
                sql = sql & "`livro` = '" & Replace(Replace(taxa_LIVRO, "\", "\\"), "'", "\'") & "', "
                sql = sql & "`conta` = '" & Replace(Replace(taxa_CONTA, "\", "\\"), "'", "\'") & "', "

                ' Same fallback as the second-copy fee: the local consumer id is stored and the
                ' row is flagged with `sit` = '*'.
                If consreg_fatwin = 0 Or unid_id_fatwin = 0 Then
                    sql = sql & "`cons_id` = " & taxa_CONS & ", "
                    sql = sql & "`sit` = '*', "
                Else
                    sql = sql & "`cons_id` = " & consreg_fatwin & ", "
                End If

                sql = sql & "`unid_id` = " & unid_id_fatwin & ", "
                sql = sql & "`codigo` = '" & Replace(Replace(cod_servico_fat, "\", "\\"), "'", "\'") & "', "
                ' A Double turned into text uses the current culture's decimal separator, so any
                ' comma is replaced by the dot that MySQL expects.
                sql = sql & "`valor` = " & Replace(vlr_servico, ",", ".") & ", "
                sql = sql & "`dt_ini` = '" & Format(dtm1aCompetenciaAberta, "yyyy-MM-dd") & "', "
                sql = sql & "`dt_fim` = '" & Format(dtm2aCompetenciaAberta, "yyyy-MM-dd") & "', "
                ' The reference here is the server's current month, not the billing competence
                ' used for dt_ini and dt_fim.
                sql = sql & "`ref` = '" & Format(GetDataHoraMySQL(), "MM/yyyy") & "' "
                ' As with the second-copy fee, the history lines are written only when the insert
                ' succeeds.
                If classMySQL.Executar(sql, True, True, 0) Then
                    'Histórico da unidade
                    Dim Historico As String = "TAXA DE " & descServico & " COBRADA EM " & Format(GetDataHoraMySQL(), "dd/MM/yyyy") & " " & Format(GetDataHoraMySQL(), "HH:mm:ss")
                    modPrincipal.atualizaHistoricoUnidade(codUc, UCase(grupo), Historico)
                    atualizaHistoricoFatwin(unid_id_fatwin, Mid(grupo, 1, 1), Historico)
                End If
            End If
            ' The recordset is closed only when the price query ran, whether or not a price row
            ' was found.
            Tabela.Close()
        End If
    End Sub

End Module
