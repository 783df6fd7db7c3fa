Imports System.IO
Imports System.Net
Imports Modulos
Imports Modulos.classPrincipal

Module modPrincipal
#Region " Variáveis Públicas "
    ''' <summary>
    ''' Read once, when the module is first used, from the configuration key given to GetConfig; the
    ''' value stays fixed for the rest of the run.
    ''' </summary>
    Public bdVidaD As String = GetConfig("integracao.bd.vida", "", "", "")
    Public bdFatF As String = GetConfig("integracao.bd.fatwin", "", "", "")
    ''' <summary>
    ''' Names of the MySQL metadata schema and its column table, kept as plain text so queries can
    ''' be built from them.
    ''' </summary>
    Public mySqlDataBaseEsquema As String = "information_schema"
    Public mySqlDataBaseColunas As String = "columns"

#End Region


#Region " Auto Update "

    ''' <summary>
    ''' Downloads pArquivoOrigem into memory and then writes it to pArquivoDestino. It returns an
    ''' empty string on success and the exception message on any failure, so callers check the
    ''' result instead of catching exceptions. The progress bar and labels are optional and are only
    ''' touched when passed. The proxy is only used when pProxy is True.
    ''' </summary>
    Function DownloadFile(ByVal pArquivoOrigem As String, _
                          ByVal pArquivoDestino As String, _
                          Optional ByRef pProgressBar As ProgressBar = Nothing, _
                          Optional ByRef pLabelArquivo As Label = Nothing, _
                          Optional ByRef pLabelProgresso As Label = Nothing, _
                          Optional ByVal pProxy As Boolean = False, _
                          Optional ByVal pProxyHost As String = "", _
                          Optional ByVal pProxyUser As String = "", _
                          Optional ByVal pProxyPass As String = "") As String
        ' Every failure in the steps below lands in the single Catch: a bad URL, an HTTP error
        ' status, a timeout or a file write error. The destination file is only created after the
        ' whole body has been read, so a failed read leaves no new file.
        Try


            '' ''Opens "Requestee"
            Dim httpReq As HttpWebRequest = WebRequest.Create(pArquivoOrigem)

            '' ''Opens "Requester"
            If pProxy = True Then
                ' The second argument (True) bypasses the proxy for local addresses. The
                ' credentials are always attached, even when user and password are empty.
                Dim proxy As WebProxy = New WebProxy(pProxyHost, True, Nothing, New NetworkCredential(pProxyUser, pProxyPass))
                httpReq.Proxy = proxy
            End If

            ' GetResponse throws a WebException for error statuses, which ends up as the returned
            ' message.
            Dim httpRes As HttpWebResponse = httpReq.GetResponse()
            Dim RespStr As Stream = httpRes.GetResponseStream()
            ' Each single Read may block for at most 10,000 ms (10 seconds) before it throws.
            RespStr.ReadTimeout = 10000

            '' ''Without a content length (chunked transfer), takes the whole response first
            If httpRes.ContentLength < 0 Then
                ' With no ContentLength (-1) the size is unknown, so the whole body is first
                ' copied into memory; its Length then gives the size of the buffer below.
                Dim RespMem As New MemoryStream()
                RespStr.CopyTo(RespMem)
                ' The network stream is no longer needed once its data sits in the MemoryStream.
                RespStr.Close()
                ' Rewinds the memory copy so the read loop starts at the first byte and not at the
                ' end left by CopyTo.
                RespMem.Position = 0
                RespStr = RespMem
            End If

            '' ''Prepares the `buffer` to retrieve Data 
            Dim buffer(If(httpRes.ContentLength < 0, RespStr.Length, httpRes.ContentLength)) As Byte

            '' ''Gets total `buffer` size
            Dim TotalBufferSize As Integer = buffer.Length

            '' ''Size of one `bite`
            Dim ReadBytes As Integer = 0

            '' ''Current size of the `buffer` 
            Dim BufferSize As Integer = TotalBufferSize

            '' ''Sets ProgressBar maximum index
            If Not pProgressBar Is Nothing Then
                ' ReadBytes is still 0 here, so the bar starts at zero.
                pProgressBar.Minimum = ReadBytes
                ' A VB array declared as buffer(N) holds N+1 elements, so TotalBufferSize - 1
                ' equals the real byte count N. With this maximum, the bar is full when every byte
                ' has been read.
                pProgressBar.Maximum = TotalBufferSize - 1
            End If

            '' ''updates Visual Information (Label's)
            If Not pLabelArquivo Is Nothing Then pLabelArquivo.Text = "Baixando arquivo '" & pArquivoOrigem & "'..."
            If Not pLabelProgresso Is Nothing Then pLabelProgresso.Text = "Progresso: " + _
                   Format(ReadBytes, "###,###,###,###") + " de " + _
                   Format(ReadBytes + TotalBufferSize - 1, "###,###,###,###") + " bytes."

            '' ''Reads the file
            While BufferSize > 0
                ' Read may return fewer bytes than requested. The loop keeps filling the buffer at
                ' offset ReadBytes until the stream ends. For ContentLength 1000, the buffer has
                ' 1001 slots, so BufferSize starts at 1001. After 1000 bytes arrive, BufferSize is
                ' 1, and the next Read returns 0, which ends the loop.
                Dim Res As Integer
                Res = RespStr.Read(buffer, ReadBytes, BufferSize)

                ' Zero means the end of the stream; without this exit the loop would spin whenever
                ' fewer bytes arrive than the buffer holds.
                If Res = 0 Then Exit While


                ' ReadBytes is both the running total and the write offset of the next Read, so
                ' both counters must move together.
                ReadBytes += Res
                BufferSize -= Res

                '' ''Updates Visual Information (ProgressBar: "if exists")
                If Not pProgressBar Is Nothing Then pProgressBar.Value = ReadBytes
                '' ''Updates Visual Information (Label's)
                If Not pLabelArquivo Is Nothing Then pLabelArquivo.Text = "Baixando arquivo '" & pArquivoOrigem & "'..."
                If Not pLabelProgresso Is Nothing Then pLabelProgresso.Text = "Progresso: " + _
                       Format(ReadBytes, "###,###,###,###") + " de " + _
                       Format(ReadBytes + TotalBufferSize - 1, "###,###,###,###") + " bytes."
                ' The download runs on the UI thread, so DoEvents is what lets the progress bar
                ' and labels repaint and keeps the form responsive between reads.
                Application.DoEvents()

            End While

            '' ''Saves File
            Dim FileStream As FileStream = New FileStream(pArquivoDestino, FileMode.Create, FileAccess.Write)
            ' Writes only the bytes actually received, which leaves out the extra trailing slot of
            ' the buffer.
            FileStream.Write(buffer, 0, ReadBytes)

            'Ecerra o arquivo
            RespStr.Close()
            FileStream.Close()

            Return ""
        Catch ex As Exception
            ' Returns only the text of the error; the exception object and its type are not passed
            ' on.
            Return ex.Message
        End Try
    End Function

#End Region


#Region " Registro do Windows "

    ''' <summary>
    ''' Proxy settings live per Windows user under a registry key named after strNomeSistema. If the
    ''' value is missing, GetValue returns the default given here (an empty string). If the whole
    ''' key is missing, it returns Nothing.
    ''' </summary>
    Public Function GetProxyHost() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyHostname", "")
    End Function

    ''' <summary>
    ''' The stored password is passed through classPrincipal.Crypt when read, and SetProxyPass
    ''' passes it through the same routine before it is written.
    ''' </summary>
    Public Function GetProxyPass() As String
        Return classPrincipal.Crypt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyPassword", ""))
    End Function

    Public Function GetProxyPort() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyPort", "")
    End Function

    ''' <summary>
    ''' SetProxyStatus stores this as a DWORD, and the implicit conversion to Boolean treats any
    ''' nonzero number as True. The default "0" converts to False, so a user who has never saved a
    ''' setting gets the proxy turned off.
    ''' </summary>
    Public Function GetProxyStatus() As Boolean
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyAtivo", "0")
    End Function

    Public Function GetProxyUser() As String
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyUsername", "")
    End Function

    Public Sub SetProxyHost(ByVal pHost As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyHostname", pHost)
    End Sub

    Public Sub SetProxyPass(ByVal pPass As String)
        ' The password never reaches the registry as typed; it is always passed through Crypt
        ' first, to match GetProxyPass.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyPassword", classPrincipal.Crypt(pPass))
    End Sub

    Public Sub SetProxyPort(ByVal pPort As String)
        ' The port is kept as a separate string value; DownloadFile only receives a host string,
        ' so any joining of host and port happens in the caller.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyPort", pPort)
    End Sub

    Public Sub SetProxyStatus(ByVal pStatus As Boolean)
        ' The Boolean is written with DWord kind, so True is stored as 1 and False as 0.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyAtivo", pStatus, Microsoft.Win32.RegistryValueKind.DWord)
    End Sub

    Public Sub SetProxyUser(ByVal pUser As String)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\New Service System\" & strNomeSistema & "\Proxy", "ProxyUsername", pUser)
    End Sub

#End Region


#Region " Class Principal "

    ''' <summary>
    ''' Lists the two sources an update can come from.
    ''' </summary>
    Enum TipoUpdate
        Internet
        RedeLocal
    End Enum

    ''' <summary>
    ''' Escapes text for use inside a quoted MySQL literal. Backslashes are doubled first, so the
    ''' backslashes added before quotes are not doubled again. For example, O'Brien\ becomes
    ''' O\'Brien\\. Nothing becomes an empty string, so callers never get Nothing back.
    ''' </summary>
    Private Function EscaparTextoSql(ByVal pTexto As String) As String
        If pTexto Is Nothing Then Return ""
        Return pTexto.Replace("\", "\\").Replace("'", "\'").Replace("""", "\""")
    End Function

    ''' <summary>
    ''' Appends astrMensagem to the historico column of one uc row, matched by id and by the first
    ''' letter of astrGrupo (for example, "Baixa" gives "B").
    ''' </summary>
    Public Sub atualizaHistoricoUnidade(ByVal id As Long, ByVal astrGrupo As String, ByVal astrMensagem As String)
        ' CONCAT adds a CRLF separator only when the existing history has non-blank text, so the
        ' first entry has no leading blank line. IFNULL turns a NULL history into empty text
        ' before joining. The literals use double quotes, which MySQL accepts as strings unless
        ' ANSI_QUOTES is on, and EscaparTextoSql escapes double quotes too.
        Dim sSql As String =
            "UPDATE uc " +
            "  SET historico = CONCAT(IFNULL(historico, ''), IF(historico IS NULL OR LENGTH(TRIM(historico)) = 0, '', CONVERT(""\r\n"" USING latin1)), CONVERT(""" & EscaparTextoSql(astrMensagem) & """ USING latin1))  " +
            "WHERE id = " & id & " AND grupo = """ & EscaparTextoSql(Mid(astrGrupo, 1, 1)) & """"

        classMySQL.Executar(sSql, True, True, 0)
    End Sub

    ''' <summary>
    ''' Updates the situacao of one unit in a table named uc plus the lowercase group letter (group
    ''' "B" gives table "ucb"). Which date column is also set depends on the type and the new
    ''' status. astrTipo "NO" sets the connection and registration dates. Otherwise, status "L" sets
    ''' the reconnection date and clears the cut date, "D" sets the disconnection date, "C" sets the
    ''' cut date, and any other status changes only situacao.
    ''' </summary>
    Public Sub atualizaSituacaoUnidade(ByVal alngUnidId As Long, ByVal astrGrupo As String, ByVal astrSituacao As String, ByVal adteAuxiliar As Date, Optional ByVal astrTipo As String = "OS", Optional ByVal astrRetiraMedidor As String = "N")
        Dim sSql As String = "UPDATE uc" + LCase(astrGrupo) + " "
        sSql += "   SET situacao = """ & EscaparTextoSql(astrSituacao) & """ "
        If astrTipo = "NO" Then
            sSql += ", data_ligacao = """ & Format(adteAuxiliar, "yyyy-MM-dd") & """ "
            sSql += ", data_cadastro  = """ & Format(adteAuxiliar, "yyyy-MM-dd") & """ "
        Else
            If astrSituacao = "L" Then
                sSql += ", data_religacao = """ & Format(adteAuxiliar, "yyyy-MM-dd") & """ "
                sSql += ", data_corte = NULL "
            ElseIf astrSituacao = "D" Then
                sSql += ", data_desligamento = """ & Format(adteAuxiliar, "yyyy-MM-dd") & """ "
            ElseIf astrSituacao = "C" Then
                sSql += ", data_corte = """ & Format(adteAuxiliar, "yyyy-MM-dd") & """ "
            End If
        End If
        ' The group filter is lowercased here as well, so a caller passing "B" matches rows stored
        ' with "b".
        sSql += " WHERE id = " & alngUnidId & " "
        sSql += " AND grupo = """ & EscaparTextoSql(LCase(astrGrupo)) & """"
        classMySQL.Executar(sSql, True, True, 0)
    End Sub

    ''' <summary>
    ''' Returns the number of days in a month. DateSerial rolls month 13 over into January of the
    ''' next year. Asking for day 0 of the following month then gives the last day of the requested
    ''' month. For mes=12 this gives the 31st; for mes=2 in a leap year it gives 29.
    ''' </summary>
    Public Function getUltimoDiaMes(ByVal mes As Integer, ByVal ano As Integer) As Integer
        Dim data As Date = DateSerial(ano, mes + 1, 1)
        getUltimoDiaMes = DateAndTime.Day(DateSerial(Year(data), Month(data), DateAndTime.Day(data) - 1))
    End Function

    ''' <summary>
    ''' Reads one column of the empresa table, named by astrParametro, from the first row returned.
    ''' The parameter is placed into the SELECT as a column name, without quoting. It returns an
    ''' empty string when the query fails, when there are no rows, or when the value is empty or
    ''' NULL (DBNull converts to an empty string).
    ''' </summary>
    Function BuscarDadosEmpresa(ByVal astrParametro As String) As String
        Dim sSql As String = ""
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset

        sSql = "SELECT " + Trim(astrParametro) + " AS valor FROM empresa "
        If classMySQL.Consultar(sSql, recordDados, True, True) Then
            With recordDados
                If .RecordCount > 0 Then
                    Return IIf(String.IsNullOrEmpty(.Fields("valor").Value.ToString()), "", .Fields("valor").Value.ToString)
                Else
                    Return ""
                End If
            End With
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Builds and shows, as a modal window over pForm, the inspection report for one service-order
    ''' protocol. The data comes from os, joined through uc to consumidor. A missing report file or
    ''' an empty result shows a message and returns without opening any window.
    ''' </summary>
    Public Sub ImprimirVistoria(ByVal pstrProtocolo As String, ByVal pForm As Windows.Forms.Form)
        Dim rpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim sSql As String = ""
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset

        sSql = "SELECT os.id, os.solicitante, uc.endereco, uc.bairro, uc.cidade, uc.zlc, uc.rota, c.nome, uc.numero, uc.complemento"
        sSql = sSql & " FROM os INNER JOIN uc ON (os.id_uc = uc.id) "
        sSql = sSql & " INNER JOIN consumidor c ON (uc.id_consumidor = c.id) "
        sSql = sSql & " WHERE os.id = '" & EscaparTextoSql(pstrProtocolo) & "' "

        If classMySQL.Consultar(sSql, recordDados, True, True) Then
            With recordDados
                If .RecordCount > 0 Then
                    Try
                        ' The .rpt file is looked up in the rel folder under the application's
                        ' directory, so it must be deployed alongside the executable.
                        rpt.Load(My.Application.Info.DirectoryPath & "\rel\RelVistoriaReligacao.rpt")
                    Catch ex As Exception
                        MsgBox("Não foi possível localizar o arquivo `RelVistoriaReligacao.rpt`!", MsgBoxStyle.Critical)
                        Exit Sub
                    End Try
                    rpt.SetDataSource(recordDados)
                    ' The header subreport, named cab_retrato.rpt inside the main report, is fed
                    ' its own data source from GetCabecalhoRelatorio with the form title.
                    rpt.Subreports("cab_retrato.rpt").SetDataSource(GetCabecalhoRelatorio("FORMULÁRIO DE VISTORIA DA UNIDADE CONSUMIDORA", "", ""))

                    rpt.SetParameterValue("pAtendente", classPrincipal.strNomeEmpresa.ToUpper)
                    ' Each BuscarDadosEmpresa call is a separate query against empresa, so phone
                    ' and city cost two round trips.
                    rpt.SetParameterValue("pFone", BuscarDadosEmpresa("fone"))
                    rpt.SetParameterValue("pCidade", BuscarDadosEmpresa("cidade"))

                    Dim frm As New Apoio.UI.frmRelatorio
                    frm.Text = "Vistoria - Protocolo " & pstrProtocolo
                    frm.cryRpt = rpt
                    ' ShowDialog blocks until the viewer is closed, so the call after it only runs
                    ' once the window has closed.
                    frm.ShowDialog(pForm)
                    frm.BringToFront()

                Else
                    MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
                End If

            End With
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If
    End Sub

    ''' <summary>
    ''' Fills cmb with the collaborators from the vehicles database, ordered by id. With modo 0 each
    ''' item reads like "07 - Name", with the id padded to two digits; any other modo adds only the
    ''' name. The list is cleared first, so a failed query leaves the combo empty.
    ''' </summary>
    Public Sub CarregarComboColaborador(ByRef cmb As ComboBox, ByVal modo As Integer)
        Dim sSql As String = "select id, nome from " & classPrincipal.strBD_Veiculos & ".colaborador order by id"
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset
        cmb.Items.Clear()

        If classMySQL.Consultar(sSql, recordDados, True, True) Then
            With recordDados
                If .RecordCount > 0 Then
                    Do While Not .EOF
                        If modo = 0 Then
                            cmb.Items.Add(Format(.Fields("id").Value, "00") & " - " & .Fields("nome").Value)
                        Else
                            cmb.Items.Add(.Fields("nome").Value)
                        End If
                        .MoveNext()
                    Loop

                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns the service deadline of a commercial classification. ti "R" selects the rural
    ''' column, and any other value selects the urban one. The result is 0 when the query fails, no
    ''' row matches or the column is NULL.
    ''' </summary>
    Public Function Prazo_Atendimento(ByVal id_class_comercial As String, ByVal ti As String) As Integer
        Dim sSql As String = "SELECT "
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset

        If ti = "R" Then
            sSql = sSql & "prazo_rural as prazo "
        Else
            sSql = sSql & "prazo_urbano as prazo "
        End If
        sSql = sSql & "from classificacao_comercial where id='" & EscaparTextoSql(id_class_comercial) & "'"

        Prazo_Atendimento = 0
        If classMySQL.Consultar(sSql, recordDados, True, True) Then
            With recordDados
                If .RecordCount > 0 Then
                    If IsDBNull(.Fields("prazo").Value) = False Then
                        Prazo_Atendimento = .Fields("prazo").Value
                    End If
                End If
            End With
        End If
    End Function

#End Region


    ''' <summary>
    ''' Meant for KeyPress handling. Any character outside '0' (48) to '9' (57), other than
    ''' backspace (8), is replaced with Chr(0) through the ByRef argument. For example, '5' is kept,
    ''' 'a' becomes Chr(0), and '-' (45) is also replaced.
    ''' </summary>
    Public Sub SomenteInteger(ByRef pKeyAscii As Char, Optional ByVal pControle As Object = Nothing, Optional ByVal pNegativo As Boolean = False)
        If Asc(pKeyAscii) < 48 Or Asc(pKeyAscii) > 57 Then
            If Not Asc(pKeyAscii) = 8 Then
                pKeyAscii = Chr(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds up valortot over the FatWin invoices of one consumer that are either open (empty flgst)
    ''' with a due date before BuscarDataAtual(2), or flagged R or J with a payment date set. It
    ''' returns -1 when the query fails, so callers can tell a failure apart from a real total of 0.
    ''' </summary>
    Function GetDividaAtivaConsumidor(ByVal pIdConsumidor As Integer) As Double
        Dim sSql As String = ""
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset
        Dim lngTot As Double = 0

        sSql = "SELECT `valortot` "
        sSql = sSql & "FROM `" & classPrincipal.strBD_FatWin & "`.`nf` "
        sSql = sSql & "WHERE `cons_id` = " & pIdConsumidor & " "
        sSql = sSql & "AND ((`flgst` = '' AND `datavenc` < '" & classPrincipal.BuscarDataAtual(2) & "') "
        sSql = sSql & "OR (`flgst` IN ('R', 'J') AND `datapag` <> '0000-00-00')) "
        If classMySQL.Consultar(sSql, recordDados, False, True) Then
            If recordDados.RecordCount > 0 Then
                Do While Not recordDados.EOF
                    lngTot = lngTot + recordDados.Fields("valortot").Value
                    recordDados.MoveNext()
                Loop
            End If
        Else
            Return -1
        End If

        Return lngTot

    End Function

    ''' <summary>
    ''' Returns True when the consumer has at least one row in the FatWin parcelamento table whose
    ''' flg is neither P nor X. It first checks that the FatWin database name is set and that the
    ''' table exists. Without that database or table, the result is False instead of a SQL error.
    ''' </summary>
    Function GetParcelamentoEmAberto(ByVal pIdConsumidor As Integer) As Boolean
        Dim lngRetorno As Boolean = False
        Dim lngContQtde As Double = 0
        Dim strSql As String = ""
        Dim cmdDados As ADODB.Recordset = New ADODB.Recordset
        If strBD_FatWin.Trim <> "" Then
            If VerificaSeExisteTabela("parcelamento", strBD_FatWin) Then
                strSql = "SELECT COUNT(*) qtde FROM `" & strBD_FatWin & "`.`parcelamento` WHERE `flg` NOT IN ('P', 'X') AND `cons_id` = " & pIdConsumidor
                If classMySQL.Consultar(strSql, cmdDados, True, True) Then
                    With cmdDados
                        If .State = ADODB.ObjectStateEnum.adStateOpen Then
                            If .RecordCount > 0 Then
                                lngContQtde = IIf(IsDBNull(cmdDados.Fields("qtde").Value), 0, cmdDados.Fields("qtde").Value)
                            End If
                            ' The recordset is closed only after the count has been read, and only
                            ' when it was actually opened.
                            .Close()
                        End If
                    End With
                End If
            End If
        End If
        If lngContQtde > 0 Then
            lngRetorno = True
        Else
            lngRetorno = False
        End If
        cmdDados = Nothing
        Return lngRetorno
    End Function

    ''' <summary>
    ''' Looks for an active FatWin agreement for the unit, matched by zone, book and account, whose
    ''' code starts with 9030. Rows with sit Removido or Cancelado are skipped. It returns 1 when
    ''' such a row exists, -1 when the query succeeds with no rows, and 0 when the query fails.
    ''' </summary>
    Function GetConvenioConsumidor(ByVal pIntUnid_id As Integer, ByVal pStrZona As String, ByVal pStrLivro As String, ByVal pStrConta As String) As Double
        Dim sSql As String = ""
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset
        Dim intRet As Integer = 0

        sSql = "SELECT `zona`, `livro`,`conta`,`unid_id`, `sit`, `convenio`  "
        sSql = sSql & "FROM `" & classPrincipal.strBD_FatWin & "`.`convenios` "
        sSql = sSql & "WHERE `Unid_id` = " & pIntUnid_id & " "
        sSql = sSql & "AND `zona` = '" & EscaparTextoSql(pStrZona) & "'"
        sSql = sSql & "AND `livro` = '" & EscaparTextoSql(pStrLivro) & "'"
        sSql = sSql & "AND `conta` = '" & EscaparTextoSql(pStrConta) & "'"
        sSql = sSql & "AND `sit` <> 'Removido'"
        sSql = sSql & "AND `sit` <> 'Cancelado'"
        sSql = sSql & "AND LEFT(`convenio`, 4) = '9030' "
        If classMySQL.Consultar(sSql, recordDados, False, True) Then
            If recordDados.RecordCount > 0 Then
                If Not recordDados.EOF Then
                    intRet = 1
                End If
            Else
                intRet = -1
            End If
        End If

        Return intRet

    End Function

    ''' <summary>
    ''' Computes a monthly value for one unit. First it reads the earliest eligible invoice at or
    ''' after astrMesAno, given as MMYYYY. It then prices that invoice's consumption items through
    ''' tariffs prorated by TarifaProporcional. Finally it returns the total divided by adblDivisor
    ''' and multiplied by alngTenKei, rounded to two places. When alngUnidIdFatwin is positive it
    ''' selects the invoice by unit id; otherwise it uses zone, book and account. On any exception
    ''' it shows a message box and returns 0.
    ''' </summary>
    Function CalcCM(ByVal astrMesAno As String, _
                    ByVal astrZona As String, _
                    ByVal astrLivro As String, _
                    ByVal astrConta As String, _
                    ByVal astrGrupo As String, _
                    ByVal alngTenKei As Long, _
                    ByVal aintMesIniPerSeco As Integer, _
                    ByVal aintMesFimPerSeco As Integer, _
                    Optional ByVal adblDivisor As Double = 730, _
                    Optional ByVal alngUnidIdFatwin As Long = 0, _
                    Optional ByVal alngConsIdFatwin As Long = 0) As Double
        Try
            Dim strCodTarifa As String
            Dim intMesAtual As Integer = 0
            Dim isPeriodoSeco As Boolean

            Dim strItensServ As String = "", strTa As String = ""
            Dim curVlrTarifaB As Double = 0
            Dim curVlrTarifa24 As Double = 0
            Dim curVlrTarifa25 As Double = 0

            Dim curTotValorCalculadoCM As Double = 0
            Dim curCM As Double = 0

            Dim curConsumoUtilizado As Double
            Dim curValorCalculado As Double

            Dim strCodTarifa1 As String
            Dim curConsumoFaixa1 As Double
            Dim intLimiteFaixa01 As Double
            Dim curKwhTarifa1 As Double
            Dim curTotalConsumo As Double
            Dim curConsumoAcumulado1 As Double

            Dim curDivisor As Double
            Dim strSqlLeituras As String

            Dim strClasCom As String

            Dim recFaturas As New ADODB.Recordset

            Dim strSqlFaturas As String
            Dim strCodClas As String
            Dim dteDataLeit As Date
            Dim dteDataLeitAnt As Date

            strItensServ = ""
            strTa = ""

            strSqlFaturas = ""
            strSqlFaturas = strSqlFaturas & " SELECT "
            strSqlFaturas = strSqlFaturas & "       nf.dataleit, "
            strSqlFaturas = strSqlFaturas & "       nf.dataleitant, "
            strSqlFaturas = strSqlFaturas & "       nf.itensserv, "
            strSqlFaturas = strSqlFaturas & "       nf.codclas, "
            strSqlFaturas = strSqlFaturas & "       nf.zona, "
            strSqlFaturas = strSqlFaturas & "       nf.livro, "
            strSqlFaturas = strSqlFaturas & "       nf.conta, "
            strSqlFaturas = strSqlFaturas & "       nf.grupo, "
            strSqlFaturas = strSqlFaturas & "       nf.ta, "
            strSqlFaturas = strSqlFaturas & "       nf.mesano_ref, "
            strSqlFaturas = strSqlFaturas & "       nf.mesano, "
            strSqlFaturas = strSqlFaturas & "       nf.numnf,"
            strSqlFaturas = strSqlFaturas & "       " & strBD_FatWin & ".`busca_referencia_original_fatura`(`nf`.`numnf`, `nf`.`anomes_fat`) AS `ref_original`"
            strSqlFaturas = strSqlFaturas & "  FROM " & strBD_FatWin & ".nf "
            ' The same month is compared in two formats. For month 05, cancelada_mesano is
            ' compared with '05/YYYY' and mesano_ref with the number YYYY05.
            strSqlFaturas = strSqlFaturas & " WHERE (`nf`.`cancelada_mesano` = '" & Left(astrMesAno, 2) & "/" & Right(astrMesAno, 4) & "' OR `nf`.`mesano_ref` >= '" & CLng(Right(astrMesAno, 4) & Left(astrMesAno, 2)) & "') "
            If alngUnidIdFatwin > 0 Then
                strSqlFaturas = strSqlFaturas & "   AND nf.unid_id  = " & alngUnidIdFatwin & " "
            Else
                strSqlFaturas = strSqlFaturas & "   AND nf.zona  = '" & EscaparTextoSql(astrZona) & "' "
                strSqlFaturas = strSqlFaturas & "   AND nf.livro = '" & EscaparTextoSql(astrLivro) & "' "
                strSqlFaturas = strSqlFaturas & "   AND nf.conta = '" & EscaparTextoSql(astrConta) & "' "
            End If
            If alngConsIdFatwin > 0 Then
                strSqlFaturas = strSqlFaturas & "   AND nf.cons_id = " & alngConsIdFatwin & " "
            End If
            strSqlFaturas = strSqlFaturas & "   AND nf.grupo = '" & EscaparTextoSql(astrGrupo) & "' "
            strSqlFaturas = strSqlFaturas & "   AND nf.flgst <> 'C' "
            strSqlFaturas = strSqlFaturas & "   AND nf.fatura_final = '0' "
            ' HAVING filters on the computed alias ref_original, which MySQL allows without GROUP
            ' BY. Together with ORDER BY and LIMIT 0, 1, this picks the single invoice with the
            ' lowest original reference that is not before the requested month.
            strSqlFaturas = strSqlFaturas & " HAVING `ref_original` >= '" & CLng(Right(astrMesAno, 4) & Left(astrMesAno, 2)) & "'"
            strSqlFaturas = strSqlFaturas & " ORDER BY `ref_original` ASC LIMIT 0, 1"

            If classMySQL.Consultar(strSqlFaturas, recFaturas, True, True) Then

                If recFaturas.State = ADODB.ObjectStateEnum.adStateOpen Then
                    If recFaturas.RecordCount > 0 Then
                        ' Because of LIMIT 1 this loop runs at most once, so the values read here
                        ' come from one invoice.
                        Do While Not recFaturas.EOF

                            strItensServ = Trim(IIf(IsDBNull(recFaturas.Fields("itensserv").Value), "", recFaturas.Fields("itensserv").Value))
                            ' NULL tariff and class fields fall back to fixed defaults, so a found
                            ' invoice always yields a non-empty strCodClas.
                            strTa = Trim(IIf(IsDBNull(recFaturas.Fields("ta").Value), "01B100", recFaturas.Fields("ta").Value))
                            strCodClas = Trim(IIf(IsDBNull(recFaturas.Fields("codclas").Value), "9100", recFaturas.Fields("codclas").Value))

                            ' A NULL reading date falls back to the current date and time of the
                            ' MySQL server.
                            dteDataLeit = IIf(IsDBNull(recFaturas.Fields("dataleit").Value), GetDataHoraMySQL(), recFaturas.Fields("dataleit").Value)
                            dteDataLeitAnt = IIf(IsDBNull(recFaturas.Fields("dataleitant").Value), GetDataHoraMySQL(), recFaturas.Fields("dataleitant").Value)

                            ' Group B takes one consumption item. Other groups take a single item
                            ' when characters 3 and 4 of the tariff are A4 or AS, and two separate
                            ' items otherwise. Each amount is extracted from the itensserv text by
                            ' BuscaVlrItem using the item code.
                            If astrGrupo = "B" Then
                                curVlrTarifaB = BuscaVlrItem(strItensServ, "030201009")
                            Else
                                If Mid(strTa, 3, 2) = "A4" Or Mid(strTa, 3, 2) = "AS" Then
                                    curVlrTarifaB = BuscaVlrItem(strItensServ, "0302010009")
                                Else
                                    curVlrTarifa24 = BuscaVlrItem(strItensServ, "0302010010")
                                    curVlrTarifa25 = BuscaVlrItem(strItensServ, "0302010011")
                                End If
                            End If

                            recFaturas.MoveNext()
                        Loop
                    End If
                    recFaturas.Close()
                End If
                ' strCodClas is only assigned when an invoice was found. Len of an unassigned
                ' string is 0, so no invoice means a result of 0.
                If CInt(Len(strCodClas)) > 0 Then

                    curCM = 0
                    curTotValorCalculadoCM = 0

                    ' The remaining consumption to spread over the tariff bands starts as the
                    ' group B (or A4/AS) item amount.
                    curConsumoUtilizado = curVlrTarifaB

                    strCodTarifa1 = ""
                    curConsumoFaixa1 = 0
                    intLimiteFaixa01 = 0
                    curKwhTarifa1 = 0
                    curTotalConsumo = 0
                    curConsumoAcumulado1 = 0

                    If astrGrupo = "B" Then

                        ' The first digit of the class code picks an 8-character tariff prefix.
                        ' Digits below 4 share one prefix. Digit 6 looks at the first two digits
                        ' and the last digit, and digit 9 looks at the last digit. For example,
                        ' class 6402 starts with "64" and ends in 2, so it maps to 01B40212.
                        Select Case CInt(Left(strCodClas, 1))
                            Case Is < 4
                                strClasCom = "01B31012"
                            Case 4
                                strClasCom = "01B33012"
                            Case 5
                                strClasCom = "01B20112"
                            Case 6
                                If Left(strCodClas, 2) = "64" Then
                                    If CDbl(Right(strCodClas, 1)) = 2 Then
                                        strClasCom = "01B40212"
                                    Else
                                        strClasCom = "01B40112"
                                    End If
                                Else
                                    strClasCom = "01B35012"
                                End If
                            Case 7
                                strClasCom = "01B32012"
                            Case 8
                                strClasCom = "01B34012"
                            Case 9
                                If Right(strCodClas, 1) = "2" Or Right(strCodClas, 1) = "3" Or Right(strCodClas, 1) = "4" Or Right(strCodClas, 1) = "5" Or Right(strCodClas, 1) = "6" Then
                                    strClasCom = "01B10212"
                                Else
                                    strClasCom = "01B10112"
                                End If
                            Case Else
                                strClasCom = "01B10112"
                        End Select

                        strSqlLeituras = ""
                        strSqlLeituras = strSqlLeituras & "SELECT `tarifa`.`num`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`descri`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`un`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`limitkwh`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`valor`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`datanova`, "
                        strSqlLeituras = strSqlLeituras & "       `tarifa`.`flgcasc` "
                        strSqlLeituras = strSqlLeituras & "  FROM `" & strBD_FatWin & "`.`tarifa` "
                        strSqlLeituras = strSqlLeituras & " WHERE LEFT(`tarifa`.`num`, 8) = '" & strClasCom & "' "
                        ' Keeps only tariff rows whose datanova is a real date on or before the
                        ' reading date.
                        strSqlLeituras = strSqlLeituras & "   AND STR_TO_DATE(`tarifa`.`datanova`,'%d/%m/%Y%') <> '1951-01-01' "
                        strSqlLeituras = strSqlLeituras & "   AND STR_TO_DATE(`tarifa`.`datanova`,'%d/%m/%Y%') <= '" & Format(dteDataLeit, "yyyy-MM-dd") & "' "
                        ' Newest effective date first, then by code, so the bands of the latest
                        ' tariff table are visited first and in order.
                        strSqlLeituras = strSqlLeituras & " ORDER BY STR_TO_DATE(`datanova`,'%d/%m/%Y') DESC, `num` ASC "

                        If classMySQL.Consultar(strSqlLeituras, recFaturas, True, True) Then
                            If recFaturas.State = ADODB.ObjectStateEnum.adStateOpen Then
                                If recFaturas.RecordCount > 0 Then
                                    Do While Not recFaturas.EOF
                                        ' Once all consumption has been assigned, the remaining
                                        ' rows are read but not priced.
                                        If curConsumoUtilizado > 0 Then
                                            strCodTarifa = Trim(IIf(IsDBNull(recFaturas.Fields("num").Value), "0000000000", recFaturas.Fields("num").Value))
                                            intLimiteFaixa01 = Convert.ToDouble(IIf(IsDBNull(recFaturas.Fields("limitkwh").Value), 0, recFaturas.Fields("limitkwh").Value))

                                            ' Each band's price comes from TarifaProporcional for
                                            ' that band's code, scaled down by 1000 before
                                            ' multiplying by consumption.
                                            curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa) / 1000

                                            ' Room left in this band is its cumulative kWh limit
                                            ' minus what earlier bands took. For consumption 150
                                            ' with limits 100 and 200: the first band takes 100
                                            ' and leaves 50, the second band has room 200-100=100,
                                            ' so it takes the 50 and consumption reaches 0.
                                            curTotalConsumo = intLimiteFaixa01 - curConsumoAcumulado1

                                            If curConsumoUtilizado <= curTotalConsumo Then
                                                curConsumoFaixa1 = curConsumoUtilizado

                                                ' Each band's amount is truncated to two places on
                                                ' its own, so the total is a sum of truncated parts.
                                                curValorCalculado = Truncate((curConsumoFaixa1 * curKwhTarifa1), 2)

                                                curConsumoUtilizado = 0
                                            Else
                                                curConsumoFaixa1 = curTotalConsumo
                                                curValorCalculado = Truncate(curTotalConsumo * curKwhTarifa1, 2)

                                                curConsumoUtilizado = curConsumoUtilizado - curTotalConsumo
                                            End If

                                            ' The accumulated amount grows by what this band used,
                                            ' which gives the next band its starting point.
                                            curConsumoAcumulado1 = curConsumoAcumulado1 + curConsumoFaixa1
                                            curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                                        End If

                                        recFaturas.MoveNext()
                                    Loop
                                End If
                                recFaturas.Close()
                            End If
                        End If

                    Else

                        ' A4 and AS tariffs use a single tariff code: the first four characters of
                        ' the tariff plus 011201.
                        If Left(strTa, 4) = "01A4" Or Left(strTa, 4) = "01AS" Then
                            strCodTarifa1 = Left(strTa, 4) & "011201"
                            curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                            curValorCalculado = Truncate((curVlrTarifaB * curKwhTarifa1), 2)

                            curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                        Else

                            intMesAtual = Month(dteDataLeit)
                            ' The dry-season test is a plain inclusive range on the month of the
                            ' reading date. A start month greater than the end month matches no
                            ' month.
                            isPeriodoSeco = intMesAtual >= aintMesIniPerSeco And intMesAtual <= aintMesFimPerSeco
                            ' Two prices are summed, one per consumption item. In the dry season
                            ' the codes end in 011201 and 011202; otherwise they end in 011205 and
                            ' 011206.
                            strCodTarifa1 = Left(strTa, 4) & IIf(isPeriodoSeco, "011201", "011205")
                            curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                            curValorCalculado = Truncate((curVlrTarifa24 * curKwhTarifa1), 2)

                            curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                            strCodTarifa1 = Left(strTa, 4) & IIf(isPeriodoSeco, "011202", "011206")
                            curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                            curValorCalculado = Truncate((curVlrTarifa25 * curKwhTarifa1), 2)

                            curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                        End If

                    End If

                    curDivisor = adblDivisor

                    ' Example: a total of 146.00 with the default divisor 730 and alngTenKei 5
                    ' gives 0.2 × 5 = 1.00.
                    CalcCM = Arredondar((curTotValorCalculadoCM / curDivisor) * alngTenKei, 2)

                Else
                    CalcCM = 0
                End If

            Else
                ' A failed invoice query returns 0 without showing a message.
                Return 0
            End If
        Catch ex As Exception
            ' After the message the function falls through and returns its default value, 0.
            MsgBox(ex.Message, vbOKOnly, strTituloMensagem)

        End Try

    End Function

    ''' <summary>
    ''' Returns the price of a tariff code, weighted by days between two readings. It reads the two
    ''' most recent rows with referencia on or before the current reading. If the newer row takes
    ''' effect strictly between the two readings, each price is weighted by its number of days;
    ''' otherwise only the newer price counts. The result is rounded to two places. It is 0 when the
    ''' query fails or no row exists.
    ''' </summary>
    Function TarifaProporcional(ByVal adteLeitAnterior As Date, ByVal adteLeitAtual As Date, ByVal astrCodTarifa As String) As Double
        Dim dblRetorno As Double
        Dim recDados As New ADODB.Recordset
        Dim strSql As String = ""
        Dim dblValorTarifaAntiga As Double, dteDataAplicacaoTarifaAntiga As Date
        Dim dblValorTarifaAtual As Double, dteDataAplicacaoTarifaAtual As Date
        Dim datDataAuxiliar1 As Date, datDataAuxiliar2 As Date
        Dim lngQtdeDiasTarifaAtual As Long, lngQtdeDiasTarifaAntiga As Long

        strSql = ""
        strSql += "SELECT * "
        strSql += "  FROM `" & strBD_FatWin & "`.`tarifa` "
        strSql += " WHERE `num` = '" & EscaparTextoSql(astrCodTarifa) & "' "
        strSql += "   AND NOT ISNULL(`datanova`) "
        strSql += "   AND `referencia` <> '1951-01-01' "
        strSql += "   AND `referencia` <= '" & Format(adteLeitAtual, "yyyy-MM-dd") & "' "
        ' LIMIT 0, 2 with a descending referencia gives the current tariff first and the previous
        ' one second.
        strSql += " ORDER BY `referencia` DESC LIMIT 0, 2 "

        If classMySQL.Consultar(strSql, recDados, True, True) Then
            With recDados
                If .State = ADODB.ObjectStateEnum.adStateOpen Then
                    If .RecordCount > 0 Then
                        dblValorTarifaAtual = IIf(IsDBNull(.Fields("valor").Value), 0, .Fields("valor").Value)
                        ' A NULL datanova falls back to a fixed placeholder text, which is
                        ' converted implicitly to a Date.
                        dteDataAplicacaoTarifaAtual = IIf(IsDBNull(.Fields("datanova").Value), "1951-01-01", .Fields("datanova").Value)
                        ' With only one row the cursor does not move, so the previous tariff is
                        ' read from the same row and equals the current one.
                        If .RecordCount = 2 Then .MoveNext()
                        dblValorTarifaAntiga = IIf(IsDBNull(.Fields("valor").Value), 0, .Fields("valor").Value)
                        dteDataAplicacaoTarifaAntiga = IIf(IsDBNull(.Fields("datanova").Value), "1951-01-01", .Fields("datanova").Value)
                    End If
                    .Close()
                End If
            End With
            ' DateValue drops the time from the previous reading, while the current reading keeps
            ' its time.
            datDataAuxiliar1 = DateValue(adteLeitAnterior)
            datDataAuxiliar2 = adteLeitAtual
            ' Example: readings on day 1 and day 31 of a month with a new tariff from day 21. That
            ' gives 10 days at the new price and 20 days at the old one. With prices 0.60 and 0.45
            ' the result is (6 + 9) / 30 = 0.50.
            If datDataAuxiliar2 > dteDataAplicacaoTarifaAtual And datDataAuxiliar1 < dteDataAplicacaoTarifaAtual Then
                lngQtdeDiasTarifaAtual = DateDiff(DateInterval.Day, dteDataAplicacaoTarifaAtual, datDataAuxiliar2)
                lngQtdeDiasTarifaAntiga = DateDiff(DateInterval.Day, datDataAuxiliar1, dteDataAplicacaoTarifaAtual)
            Else
                ' Weights of 1 and 0 make the formula below return just the current price. This
                ' also covers the case with no rows, where both prices are 0 and the result is 0.
                lngQtdeDiasTarifaAtual = 1
                lngQtdeDiasTarifaAntiga = 0
            End If
            dblRetorno = ((dblValorTarifaAtual * lngQtdeDiasTarifaAtual) + (dblValorTarifaAntiga * lngQtdeDiasTarifaAntiga)) / (lngQtdeDiasTarifaAtual + lngQtdeDiasTarifaAntiga)
            ' Formatting to "#,##0.00" and parsing back rounds to two places. Both steps use the
            ' current culture, so they agree on separators.
            Return Convert.ToDouble(Format(dblRetorno, "#,##0.00"))
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Cuts a number to aintCasas decimal places. Int rounds down, so 12.3456 with 2 places gives
    ''' 1234.56 → 1234 → 12.34, and -1.234 gives -123.4 → -124 → -1.24.
    ''' </summary>
    Function Truncate(ByVal adblValor As Double, Optional ByVal aintCasas As Integer = 0) As Double
        Dim dblAux As Double, dblAux2 As Double

        dblAux = 10 ^ aintCasas
        dblAux2 = adblValor * dblAux

        Return Int(dblAux2) / dblAux
    End Function

    ''' <summary>
    ''' Same overdue sum as GetDividaAtivaConsumidor, but selected by unit id, with the consumer
    ''' filter applied only when pCons_ID is positive. The open-invoice branch also requires the due
    ''' year to be at most 1000 years before the current year. Query failure returns -1.
    ''' </summary>
    Function GetDividaAtivaUC(ByVal pUnid_ID As Double, Optional ByVal pCons_ID As Double = 0) As Double
        Dim sSql As String = ""
        Dim recordDados As ADODB.Recordset = New ADODB.Recordset
        Dim lngTot As Double = 0

        sSql = "SELECT `valortot` "
        sSql = sSql & "FROM `" & classPrincipal.strBD_FatWin & "`.`nf` "
        sSql = sSql & "WHERE unid_id=" & pUnid_ID
        If pCons_ID > 0 Then
            sSql = sSql & " AND `cons_id` = " & pCons_ID
        End If

        sSql = sSql & " AND ((`flgst` = '' AND `datavenc` < '" & classPrincipal.BuscarDataAtual(2) & "' AND (YEAR(CURRENT_TIMESTAMP) - YEAR(`datavenc`)) <= 1000) "
        sSql = sSql & "OR (`flgst` IN ('R', 'J') AND `datapag` <> '0000-00-00')) "
        If classMySQL.Consultar(sSql, recordDados, False, True) Then
            If recordDados.RecordCount > 0 Then
                Do While Not recordDados.EOF
                    lngTot = lngTot + recordDados.Fields("valortot").Value
                    recordDados.MoveNext()
                Loop
            End If
        Else
            Return -1
        End If

        Return lngTot

    End Function

    ''' <summary>
    ''' Replaces underscores with spaces and capitalises the first character and each character
    ''' after a space. All other characters are left as they are, so "nome_do_campo" becomes "Nome
    ''' Do Campo" and "ABC_def" becomes "ABC Def".
    ''' </summary>
    Function FormataMaiusculasMinusculas(ByVal astrTexto As String) As String
        Dim strRes As String = ""
        Dim i As Integer = 1
        Try
            strRes = astrTexto.Replace("_", " ")
            strRes = Left(strRes.ToUpper, 1) & Mid(strRes, 2)
            Do While i > 0
                ' InStr is 1-based and searches from i. After each match i moves past the space,
                ' so the same space is not found again. The loop ends when InStr returns 0.
                i = InStr(i, strRes, " ")
                If i > 0 Then
                    strRes = Left(strRes, i - 1) & Mid(strRes.ToUpper, i, 2) & Mid(strRes, i + 2)
                    i = i + 1
                End If
            Loop
        Catch ex As Exception

        End Try

        Return strRes
    End Function

#Region " Taxas de Cooperativa "
    ''' <summary>
    ''' Returns True when the consumer still needs the capital-share charge. That means a numeric
    ''' matricula above 0, a registration date within four months either side of the server date,
    ''' and no convenios_taxas_diversos row with the configured generation code. When
    ''' alngConsRegFatwin is positive, there must also be no FatWin agreement with that code. That
    ''' check matches on the consumer's own consreg_fatwin column; the parameter value only turns
    ''' the check on. Errors return False.
    ''' </summary>
    Function VerificaSeFoiGeradoCapitalSocial(ByVal alngIdConsumidor As Long, ByVal alngConsRegFatwin As Long) As Boolean
        Dim lngRetorno As Boolean = False
        Dim strcodigoCapSoc As String = GetConfig("cooperativa.CapitalSocial.Geração.Fatwin.codigo", Nothing, "", "")
        Dim datDataHoraAtual As DateTime = Modulos.classPrincipal.GetDataHoraMySQL().Date
        Dim strSql As String = ""
        Dim recDados As New ADODB.Recordset
        Try
            strSql = "SELECT * "
            strSql = strSql & "  FROM `consumidor` "
            strSql = strSql & " WHERE `id` = " & alngIdConsumidor
            ' Adding 0 makes MySQL compare matricula as a number, so text such as '000' counts as
            ' 0 and fails the test.
            strSql = strSql & "   AND (`matricula`+0) > 0  AND `data_cadastro` BETWEEN '" & Format(DateAdd(DateInterval.Month, -4, datDataHoraAtual).Date, "yyyy-MM-dd") & "' AND '" & Format(DateAdd(DateInterval.Month, 4, datDataHoraAtual).Date, "yyyy-MM-dd") & "' "
            strSql = strSql & "   AND NOT EXISTS(SELECT * FROM `convenios_taxas_diversos` c WHERE c.id_codigo = '" & strcodigoCapSoc & "' AND c.id_consumidor = consumidor.id LIMIT 0, 1)"
            If alngConsRegFatwin > 0 Then
                strSql = strSql & "   AND NOT EXISTS(SELECT * FROM " & strBD_FatWin & ".`convenios` c WHERE c.convenio = '" & strcodigoCapSoc & "' AND c.cons_id = consumidor.consreg_fatwin LIMIT 0, 1)"
            End If

            If classMySQL.Consultar(strSql, recDados, True, True) Then
                With recDados
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            lngRetorno = True
                        Else
                            lngRetorno = False
                        End If
                        .Close()
                    End If
                End With
            End If
            recDados = Nothing

            Return lngRetorno
        Catch ex As Exception
            recDados = Nothing
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts up to two capital-share charges (distribution and generation) for a unit. The
    ''' amounts come from configuration: the PF keys when the unit's tipo is "F", and the PJ keys
    ''' otherwise. A charge is only inserted when its amount is above 0. The result is False if any
    ''' insert failed. A failed first insert does not stop the second, and nothing removes a row
    ''' that was already written.
    ''' </summary>
    Function InserirTaxaSocio(ByVal id_uc As Double, ByVal protocolo As Double, ByVal sub_protocolo As Integer) As Boolean
        Dim bool As Boolean = True
        'Código da capital Social
        Dim strCodigoCapSoc As String = GetConfig("cooperativa.CapitalSocial.Geração.Fatwin.codigo", Nothing, "", "")
        Dim strCodigoCapSocDist As String = GetConfig("cooperativa.CapitalSocial.Distribuição.Fatwin.codigo", Nothing, "", "")
        Dim strDescrCapSocDist As String = GetValorCampoTabela("descri", strBD_FatWin & ".codigos", "num='" & strCodigoCapSocDist & "'", "", True, "")
        Dim strDescrCapSoc As String = GetValorCampoTabela("descri", strBD_FatWin & ".codigos", "num='" & strCodigoCapSoc & "'", "", True, "")
        Dim strTipoUC As String = GetValorCampoTabela("tipo", "uc", "id=" & id_uc, "", True, "")
        Dim dblVlrTaxaDistribuição As Double = 0
        Dim dblVlrTaxaGeracao As Double = 0

        'Busca mês de referência
        Dim strMesAnoReferencia As String = GetValorCampoTabela("valor", strBD_FatWin & ".configuracoes", "nome='mes.ano.faturamento'", "", True, "")

        ' The billing month is read as MM/yyyy, and "01/" is put in front of it. Parsing that text
        ' depends on the current culture reading day first.
        Dim datData As Date = Convert.ToDateTime("01/" & strMesAnoReferencia)
        Dim datDataFim As Date = datData.AddMonths(1).AddDays(-1)
        Dim strSql As String = ""

        If strTipoUC = "F" Then
            dblVlrTaxaDistribuição = GetConfig("cooperativa.CapitalSocial.Distribuição.PF", Nothing, "", "")
            dblVlrTaxaGeracao = GetConfig("cooperativa.CapitalSocial.Geração.PF", Nothing, "", "")
        Else
            dblVlrTaxaDistribuição = GetConfig("cooperativa.CapitalSocial.Distribuição.PJ", Nothing, "", "")
            dblVlrTaxaGeracao = GetConfig("cooperativa.CapitalSocial.Geração.PJ", Nothing, "", "")
        End If

        ' Both charges are dated in the month after the current billing month. Billing month 03
        ' gives reference 04, a start on the 1st of month 04 and an end on its last day, the 30th.
        datData = datData.AddMonths(1)
        datDataFim = datData.AddMonths(1).AddDays(-1)
        strMesAnoReferencia = Format(datData, "MM/yyyy")

        'Insere Taxa de Distribuição
        If dblVlrTaxaDistribuição > 0 Then
            strSql = "INSERT INTO `convenios_taxas_diversos` SET "
            ' The consumer id is read from the unit. The default "NULL" makes a missing unit
            ' insert SQL NULL instead of breaking the statement.
            strSql = strSql & "`id_consumidor` = " & GetValorCampoTabela("id_consumidor", "uc", "id = " & id_uc, "NULL", True, "") & ", "
            strSql = strSql & "`id_uc` = " & id_uc & ", "
            strSql = strSql & "`id_codigo` = " & strCodigoCapSocDist & ", "
            strSql = strSql & "`descricao` = '" & strDescrCapSocDist & "', "
            strSql = strSql & "`referencia` = '" & strMesAnoReferencia & "', "
            strSql = strSql & "`valor` = " & SetDoubleMySql(dblVlrTaxaDistribuição) & ", "
            strSql = strSql & "`data_inicio` = '" & Format(datData, "yyyy-MM-dd") & "', "
            strSql = strSql & "`data_termino` = '" & Format(datDataFim, "yyyy-MM-dd") & "', "
            strSql = strSql & "`id_usuario` = " & usuario.id & ","
            strSql = strSql & "`data_hora_usuario` = '" & Format(GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "',"
            strSql = strSql & "`id_class_comercial`='30.01',"
            strSql = strSql & "`protocolo`=" & SetDoubleMySql(protocolo) & ","
            strSql = strSql & "`sub_protocolo`=" & SetDoubleMySql(sub_protocolo)
            If Not Modulos.classMySQL.Executar(strSql, True, True, 0) Then
                bool = False
            End If
        End If

        'Insere Taxa da Geração
        If dblVlrTaxaGeracao > 0 Then
            strSql = "INSERT INTO `convenios_taxas_diversos` SET "
            strSql = strSql & "`id_consumidor` = " & GetValorCampoTabela("id_consumidor", "uc", "id = " & id_uc, "NULL", True, "") & ", "
            strSql = strSql & "`id_uc` = " & id_uc & ", "
            strSql = strSql & "`id_codigo` = " & strCodigoCapSoc & ", "
            strSql = strSql & "`descricao` = '" & strDescrCapSoc & "', "
            strSql = strSql & "`referencia` = '" & strMesAnoReferencia & "', "
            strSql = strSql & "`valor` = " & SetDoubleMySql(dblVlrTaxaGeracao) & ", "
            strSql = strSql & "`data_inicio` = '" & Format(datData, "yyyy-MM-dd") & "', "
            strSql = strSql & "`data_termino` = '" & Format(datDataFim, "yyyy-MM-dd") & "', "
            strSql = strSql & "`id_usuario` = " & usuario.id & ","
            strSql = strSql & "`data_hora_usuario` = '" & Format(GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "',"
            strSql = strSql & "`id_class_comercial`='30.01',"
            strSql = strSql & "`protocolo`=" & SetDoubleMySql(protocolo) & ","
            strSql = strSql & "`sub_protocolo`=" & SetDoubleMySql(sub_protocolo)
            If Not Modulos.classMySQL.Executar(strSql, True, True, 0) Then
                bool = False
            End If
        End If

        Return bool
    End Function
#End Region

    ''' <summary>
    ''' Inserts one row into rel_medidores and returns the result of Executar. The id parameters and
    ''' pQuantidade are placed into the SQL unquoted, so they must already be valid numeric text.
    ''' The text fields are escaped for backslash and single quote. Any exception, including a
    ''' Nothing text argument, returns False.
    ''' </summary>
    Function SalvarRelMedidores(ByVal pId As String, _
                                ByVal pId_sub As String, _
                                ByVal pId_medidor As String, _
                                ByVal pId_uc As String, _
                                ByVal pId_consumidor As String, _
                                ByVal pQuantidade As Integer, _
                                ByVal pTipo_fase As String, _
                                ByVal pTipo_medidor As String, _
                                ByVal pIdClassComercial As String, _
                                ByVal pDescrClassComercial As String, _
                                ByVal pTi As String, _
                                ByVal pData As DateTime) As Boolean

        Dim strSql As String = ""
        Try
            strSql = "INSERT INTO `rel_medidores` SET " +
               "  `id` = " & pId & ", " +
               "`id_sub` = " & pId_sub & ", " +
               "`id_medidor` = " & pId_medidor & ", " +
               "`id_uc` = " & pId_uc & ", " +
               "`id_consumidor` = " & pId_consumidor & ", " +
               "`quantidade` = " & pQuantidade & ", " +
               "`tipo_fase` = '" & pTipo_fase.Replace("\", "\\").Replace("'", "\'") & "', " +
               "`tipo_medidor` = '" & pTipo_medidor.Replace("\", "\\").Replace("'", "\'") & "', " +
               "`id_class_comercial` = '" & pIdClassComercial.Replace("\", "\\").Replace("'", "\'") & "', " +
               "`descr_class_comercial` = '" & pDescrClassComercial.Replace("\", "\\").Replace("'", "\'") & "', " +
               "`ti` = '" & pTi.Replace("\", "\\").Replace("'", "\'") & "', " +
               "`data` = '" & Format(pData, "yyyy-MM-dd HH:mm:ss") & "', " +
               "`id_usuario` = '" & usuario.id & "', " +
               "`data_hora_usuario` = '" & Format(GetDataHoraMySQL(), "yyyy-MM-dd HH:mm:ss") & "' "

            Return classMySQL.Executar(strSql, False, False, 0)
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Checks through VerificaRegistroTabela whether the unit has a service order with status
    ''' 'Incluída'. A non-blank astrCriterio is appended as raw SQL with AND, so it must be a valid
    ''' condition on os. No return type is declared, so the result comes back as Object.
    ''' </summary>
    Function ValidaOrdemServicoAberta(ByVal alngIdUc As Long, _
                                      Optional ByVal astrCriterio As String = "")

        Return VerificaRegistroTabela( _
            "id", _
            "os", _
            "`status` = 'Incluída' AND `id_uc` = " & alngIdUc & IIf(astrCriterio.Trim <> "", " AND " & astrCriterio, ""))

    End Function

#Region "Barra de Progresso"

    ''' <summary>
    ''' Drives a status-bar progress bar in two modes. Tipo 0 resets it to 0 with Registros as its
    ''' maximum and a step of 1. Any other Tipo advances one step and refreshes the optional
    ''' percentage and count labels. When the maximum is reached, the cursor of the strip's parent
    ''' is set back to the default.
    ''' </summary>
    Sub BarraProgresso(ByRef pgbBarraProgresso As ToolStripProgressBar, _
                       Optional ByRef Percentural As ToolStripStatusLabel = Nothing, _
                       Optional ByRef Informativo As ToolStripStatusLabel = Nothing, _
                       Optional ByVal Tipo As Integer = 0, _
                       Optional ByVal Registros As Double = 0)
        Dim _pgbBarraProgresso As ToolStripProgressBar = pgbBarraProgresso
        With _pgbBarraProgresso
            .ProgressBar.Update()

            If Tipo = 0 Then
                .ProgressBar.Minimum = 0
                .ProgressBar.Value = .Minimum
                .ProgressBar.Maximum = Registros
                .Step = 1
                .Style = ProgressBarStyle.Continuous
                If Not Percentural Is Nothing Then
                    Percentural.Text = "0%"
                    Percentural.Owner.Refresh()
                End If
            Else
                .ProgressBar.PerformStep()
                .ProgressBar.Update()

                If Not Percentural Is Nothing Then
                    ' The percentage is cut, not rounded: 37 of 1200 gives 3.08, shown as 3%.
                    Percentural.Text = Format(Fix((.ProgressBar.Value * 100) / .ProgressBar.Maximum), "###0") & "%"
                    Percentural.Owner.Refresh()
                End If

                If Not Informativo Is Nothing Then
                    ' Len of an Integer returns its storage size, 4, not its digit count. Both
                    ' numbers are therefore padded to five digits, for example " Processando 00037
                    ' até 01200".
                    Informativo.Text = " Processando " & Format(.ProgressBar.Value, StrDup(Len(.ProgressBar.Maximum) + 1, "0")) & _
                        " até " & Format(.ProgressBar.Maximum, StrDup(Len(.ProgressBar.Maximum) + 1, "0"))
                    Informativo.Owner.Refresh()
                End If

                If .ProgressBar.Value = .ProgressBar.Maximum Then
                    If Not .Owner.Parent Is Nothing Then .Owner.Parent.Cursor = Cursors.Default
                End If
            End If

            ' The repeated Refresh and Update calls force an immediate repaint, because the
            ' caller's loop usually keeps the UI thread busy between steps.
            .ProgressBar.Refresh()
            .Owner.Refresh()
            .ProgressBar.Update()

        End With

    End Sub

#End Region


    ''' <summary>
    ''' Returns the zone of a municipality, or an empty string when the id has no row.
    ''' </summary>
    Function Get_Zona_Cidade(ByVal id_cidade As Long) As String
        Return GetValorCampoTabela("zona", "`logra_municipio`", "`id` = " & id_cidade, "", True, "")
    End Function

    ''' <summary>
    ''' Returns the book for a neighbourhood, matched by both its id and its municipality. A
    ''' mismatched pair gives an empty string.
    ''' </summary>
    Function Get_Livro_Cidade_Bairro(ByVal id_cidade As Long, ByVal id_bairro As Long) As String
        Return GetValorCampoTabela("livro", "`logra_bairro`", "`id` = " & id_bairro & " AND `id_municipio` = " & id_cidade, "", True, "")
    End Function

    ''' <summary>
    ''' Follows CalcCM's tariff selection, but on invoice values passed in by the caller. It returns
    ''' curKwhTarifa1: the prorated price divided by 1000 of the last tariff looked up, not an
    ''' amount. For A4/AS this is the 011201 price. For the two-item case it is the second price
    ''' (011202 or 011206). For group B it is the price of the last band visited while consumption
    ''' was still positive.
    ''' </summary>
    Function Calc_DRP_DRC(ByVal astrGrupo As String, ByVal itensserv As String, ByVal ta As String, ByVal codClas As Integer, ByVal dataleit As Date, ByVal dataleitant As Date, ByVal aintMesIniPerSeco As Integer, ByVal aintMesFimPerSeco As Integer) As Double
        Try
            Dim strCodTarifa As String
            Dim intMesAtual As Integer = 0
            Dim isPeriodoSeco As Boolean

            Dim strItensServ As String = "", strTa As String = ""
            Dim curVlrTarifaB As Double = 0
            Dim curVlrTarifa24 As Double = 0
            Dim curVlrTarifa25 As Double = 0

            Dim curTotValorCalculadoCM As Double = 0
            Dim curCM As Double = 0

            Dim curConsumoUtilizado As Double
            Dim curValorCalculado As Double

            Dim strCodTarifa1 As String
            Dim curConsumoFaixa1 As Double
            Dim intLimiteFaixa01 As Double
            Dim curKwhTarifa1 As Double
            Dim curTotalConsumo As Double
            Dim curConsumoAcumulado1 As Double

            Dim strSqlLeituras As String

            Dim strClasCom As String

            Dim recFaturas As New ADODB.Recordset

            Dim strCodClas As String
            Dim dteDataLeit As Date
            Dim dteDataLeitAnt As Date

            strItensServ = ""
            strTa = ""
            strItensServ = itensserv
            strTa = ta
            ' codClas is an Integer, so CStr always gives at least one character, and the Len test
            ' below always passes.
            strCodClas = CStr(codClas)
            dteDataLeit = dataleit
            dteDataLeitAnt = dataleitant

            If astrGrupo = "B" Then
                curVlrTarifaB = BuscaVlrItem(strItensServ, "030201009")
            Else
                If Mid(strTa, 3, 2) = "A4" Or Mid(strTa, 3, 2) = "AS" Then
                    curVlrTarifaB = BuscaVlrItem(strItensServ, "0302010009")
                Else
                    curVlrTarifa24 = BuscaVlrItem(strItensServ, "0302010010")
                    curVlrTarifa25 = BuscaVlrItem(strItensServ, "0302010011")
                End If
            End If

            If CInt(Len(strCodClas)) > 0 Then

                curCM = 0
                curTotValorCalculadoCM = 0

                curConsumoUtilizado = curVlrTarifaB

                strCodTarifa1 = ""
                curConsumoFaixa1 = 0
                intLimiteFaixa01 = 0
                curKwhTarifa1 = 0
                curTotalConsumo = 0
                curConsumoAcumulado1 = 0

                If astrGrupo = "B" Then

                    Select Case CInt(Left(strCodClas, 1))
                        Case Is < 4
                            strClasCom = "01B31012"
                        Case 4
                            strClasCom = "01B33012"
                        Case 5
                            strClasCom = "01B20112"
                        Case 6
                            If Left(strCodClas, 2) = "64" Then
                                If CDbl(Right(strCodClas, 1)) = 2 Then
                                    strClasCom = "01B40212"
                                Else
                                    strClasCom = "01B40112"
                                End If
                            Else
                                strClasCom = "01B35012"
                            End If
                        Case 7
                            strClasCom = "01B32012"
                        Case 8
                            strClasCom = "01B34012"
                        Case 9
                            If Right(strCodClas, 1) = "2" Or Right(strCodClas, 1) = "3" Or Right(strCodClas, 1) = "4" Or Right(strCodClas, 1) = "5" Or Right(strCodClas, 1) = "6" Then
                                strClasCom = "01B10212"
                            Else
                                strClasCom = "01B10112"
                            End If
                        Case Else
                            strClasCom = "01B10112"
                    End Select

                    strSqlLeituras = ""
                    strSqlLeituras = strSqlLeituras & "SELECT `tarifa`.`num`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`descri`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`un`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`limitkwh`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`valor`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`datanova`, "
                    strSqlLeituras = strSqlLeituras & "       `tarifa`.`flgcasc` "
                    strSqlLeituras = strSqlLeituras & "  FROM `" & strBD_FatWin & "`.`tarifa` "
                    ' Unlike CalcCM, the rows are matched on the num_oito column and are not
                    ' filtered by effective date.
                    strSqlLeituras = strSqlLeituras & " WHERE num_oito = '" & strClasCom & "' "
                    strSqlLeituras = strSqlLeituras & " ORDER BY referencia DESC, `num` ASC "

                    If classMySQL.Consultar(strSqlLeituras, recFaturas, True, True) Then
                        If recFaturas.State = ADODB.ObjectStateEnum.adStateOpen Then
                            If recFaturas.RecordCount > 0 Then
                                Do While Not recFaturas.EOF
                                    If curConsumoUtilizado > 0 Then
                                        strCodTarifa = Trim(IIf(IsDBNull(recFaturas.Fields("num").Value), "0000000000", recFaturas.Fields("num").Value))

                                        intLimiteFaixa01 = Convert.ToDouble(IIf(IsDBNull(recFaturas.Fields("limitkwh").Value), 0, recFaturas.Fields("limitkwh").Value))
                                        curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa) / 1000

                                        curTotalConsumo = intLimiteFaixa01 - curConsumoAcumulado1
                                        ' Each band's full room is subtracted, not only what was
                                        ' used. For consumption 150 with limits 100 and 200, the
                                        ' first band leaves 50 and the second leaves -50. The loop
                                        ' stops there, and the second band's price is the one
                                        ' returned.
                                        curConsumoUtilizado = curConsumoUtilizado - curTotalConsumo
                                        curConsumoAcumulado1 = curConsumoAcumulado1 + curTotalConsumo
                                    End If

                                    recFaturas.MoveNext()
                                Loop
                            End If
                            recFaturas.Close()
                        End If
                    End If
                Else

                    If Left(strTa, 4) = "01A4" Or Left(strTa, 4) = "01AS" Then
                        strCodTarifa1 = Left(strTa, 4) & "011201"
                        curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                        curValorCalculado = Truncate((curVlrTarifaB * curKwhTarifa1), 2)

                        curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado
                    Else

                        intMesAtual = Month(dteDataLeit)
                        isPeriodoSeco = intMesAtual >= aintMesIniPerSeco And intMesAtual <= aintMesFimPerSeco
                        strCodTarifa1 = Left(strTa, 4) & IIf(isPeriodoSeco, "011201", "011205")
                        curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                        curValorCalculado = Truncate((curVlrTarifa24 * curKwhTarifa1), 2)

                        curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                        strCodTarifa1 = Left(strTa, 4) & IIf(isPeriodoSeco, "011202", "011206")
                        curKwhTarifa1 = TarifaProporcional(dteDataLeitAnt, dteDataLeit, strCodTarifa1) / 1000

                        curValorCalculado = Truncate((curVlrTarifa25 * curKwhTarifa1), 2)

                        curTotValorCalculadoCM = curTotValorCalculadoCM + curValorCalculado

                    End If

                End If

                ' Only the last price calculated is returned; the summed curTotValorCalculadoCM is
                ' not part of the result.
                Calc_DRP_DRC = curKwhTarifa1

            Else
                Calc_DRP_DRC = 0
            End If
        Catch ex As Exception
            ' On error the message is shown and the function returns its default, 0.
            MsgBox(ex.Message, vbOKOnly, strTituloMensagem)

        End Try

    End Function

    ''' <summary>
    ''' Returns the latest de-allocation time among non-cancelled vehicle movements linked to the
    ''' protocol and sub-protocol. The sentinel built in the code is returned when no movement
    ''' exists, when the query returns no row, or when it fails. This is the same value the SQL
    ''' IFNULL supplies.
    ''' </summary>
    Function BuscaUltimaDesalocacaoOS(ByVal id As String, ByVal id_sub As String) As Date
        Dim sSql As String = ""
        sSql = sSql & " SELECT IFNULL(MAX(`data_atend_desalocacao`), '1900-01-01 23:59:59') AS `data` " & vbCrLf
        sSql = sSql & " FROM `" & strBD_Veiculos & "`.`movto_veiculo` " & vbCrLf
        sSql = sSql & " LEFT JOIN `" & strBD_Veiculos & "`.`movto_veiculo_os` ON `movto_veiculo`.`id` = `movto_veiculo_os`.`id_movto_veiculo` " & vbCrLf
        sSql = sSql & " WHERE `movto_veiculo_os`.`id` IS NOT NULL " & vbCrLf
        sSql = sSql & "   AND `movto_veiculo_os`.`protocolo` = '" & EscaparTextoSql(id) & "' " & vbCrLf
        sSql = sSql & "   AND `movto_veiculo_os`.`sub_protocolo` = '" & EscaparTextoSql(id_sub) & "' " & vbCrLf
        sSql = sSql & "   AND ISNULL(`movto_veiculo`.`data_cancelamento`) " & vbCrLf
        ' GROUP BY keeps the result to at most one row. With no matches it returns no row at all
        ' instead of a NULL maximum, which is why EOF is tested below.
        sSql = sSql & " GROUP BY `movto_veiculo_os`.`protocolo`, `movto_veiculo_os`.`sub_protocolo`" & vbCrLf

        Dim rcdDados As New ADODB.Recordset
        If classMySQL.Consultar(sSql, rcdDados, True, True) Then
            If rcdDados.EOF = False Then
                Dim dtmAux As Date = Convert.ToDateTime(rcdDados.Fields("data").Value)

                Return dtmAux
            Else
                Return New DateTime(1900, 1, 1, 23, 59, 59)
            End If
        Else
            Return New DateTime(1900, 1, 1, 23, 59, 59)
        End If
    End Function

    ''' <summary>
    ''' Links the open orders of class 200.01 to the mother protocol sProtocolo/iSub. The orders
    ''' come from every sectionalizer unit for which is_exists_flx_uns_all accepts iChave, and each
    ''' link is a grouping row marked as automatic. The mother order itself is skipped.
    ''' </summary>
    Sub sAgrupamento(ByVal sProtocolo As String, _
                 ByVal iSub As Integer, _
                 ByVal iChave As Integer)
        Dim rcdOS As New ADODB.Recordset
        Dim rcdUC As New ADODB.Recordset
        Dim sSqlOS As String, sSqlUC As String
        Dim sSqlIns As String
        Dim sOS As String, iSubOS As Integer
        Dim iSeccionador As Integer, sSeccionador As String

        sSqlUC = ""
        sSqlUC = sSqlUC & " SELECT DISTINCT id_un_seccionador, in_un_seccionador "
        sSqlUC = sSqlUC & " FROM `vw_uc_seccionador` WHERE `is_exists_flx_uns_all`(" & iChave & " , `vw_uc_seccionador`.`id_un_seccionador`)"
        sSqlUC = sSqlUC & " ORDER BY id_un_seccionador "

        If classMySQL.Consultar(sSqlUC, rcdUC, True, True) Then
            If rcdUC.RecordCount > 0 Then
                Do While Not rcdUC.EOF
                    iSeccionador = rcdUC.Fields("id_un_seccionador").Value
                    sSeccionador = rcdUC.Fields("in_un_seccionador").Value

                    sSqlOS = " SELECT os.id as protocolo, os.id_sub as id_subprotocolo "
                    sSqlOS = sSqlOS & " FROM `os`" & vbCrLf
                    sSqlOS = sSqlOS & " LEFT JOIN `uc` ON `os`.`id_uc` = `uc`.`id` AND `os`.`uc_nova_ligacao` = 0" & vbCrLf
                    sSqlOS = sSqlOS & " LEFT JOIN `uc_nova_ligacao` ON `os`.`id_uc` = `uc_nova_ligacao`.`id` AND `os`.`uc_nova_ligacao` = 1" & vbCrLf
                    ' The filter uses uc.id_un_seccionador, so only orders whose unit comes
                    ' through the uc join (uc_nova_ligacao = 0) can match. Rows joined only
                    ' through uc_nova_ligacao have NULL in that column.
                    sSqlOS = sSqlOS & " WHERE uc.id_un_seccionador =  " & iSeccionador & " AND id_class_comercial = '200.01' AND status <> 'Concluída'"

                    ' rcdOS is reused for each unit and closed after each inner loop, so the next
                    ' query can open it again.
                    If classMySQL.Consultar(sSqlOS, rcdOS, True, True) Then
                        If rcdOS.RecordCount > 0 Then
                            Do While Not rcdOS.EOF
                                sOS = rcdOS.Fields("protocolo").Value
                                iSubOS = rcdOS.Fields("id_subprotocolo").Value

                                If sProtocolo <> sOS Then 'Evitar que a NL que fala todas as unidades seja agrupada
                                    sSqlIns = "insert into ordem_servico_agrupamento Set "
                                    sSqlIns = sSqlIns & " protocolo_mae=" & sProtocolo & ","
                                    sSqlIns = sSqlIns & " sub_mae=" & iSub & ","
                                    sSqlIns = sSqlIns & " protocolo_agrupado=" & sOS & ","
                                    sSqlIns = sSqlIns & " sub_agrupado=" & iSubOS & ","
                                    sSqlIns = sSqlIns & " tipo_agrupamento_automatico=1"

                                    ' Each pair is inserted without checking for an existing
                                    ' grouping row, and the result of Executar is not checked.
                                    classMySQL.Executar(sSqlIns, True, True, 0)
                                End If

                                rcdOS.MoveNext()
                            Loop
                        End If
                        rcdOS.Close()
                    End If

                    rcdUC.MoveNext()
                Loop
            End If
            rcdUC.Close()
        End If
    End Sub

End Module
