' Test-form button handlers that work with the application database through the shared helpers
' `Consultar`, `Executar` and `SetStringMySql`, and share no state with each other. One rebuilds
' the `logra_*` address tables from the `strBD_FatWin` `logra` table. It cuts each source code
' into segments and creates the municipio, distrito and bairro parent rows the first time a code
' needs them. Another opens a Crystal report for parcela id 3 with its subreports. A third writes
' a text listing that checks completed orders of certain commercial classes against
' `fatwin.taxas`. The last fills three columns of a user-chosen spreadsheet from the `uc` table.
Imports ADODB
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine
Imports Apoio.UI
Imports GemBox.Spreadsheet
Imports System.Text

Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each source `cod` is cut into fixed segments: characters 1–2 are strCodMuni, 3–6 strCodDist,
    ''' 7–8 strCodBairro, 9–11 strCodRua, and the last four are strCodCEP. For "123456789012345"
    ''' that gives "12", "3456", "78", "901" and "2345". The municipio key is then "123456", the
    ''' distrito key "12345678", the bairro key "12345678901", and the street's id_fatwin is all
    ''' five joined.
    ''' </summary>
    Private Sub Button19_Click(sender As Object, e As EventArgs) Handles Button19.Click
        Dim strSql As String = ""
        Dim RS As New Recordset
        Dim RS_FatWin As New Recordset
        Dim RS_Bairro As New Recordset
        Dim RS_Distrito As New Recordset
        Dim RS_Municipio As New Recordset
        Dim strCodMuni As String = ""
        Dim strNomeMuni As String = ""
        Dim strDescr_UF As String = ""
        Dim strCodDist As String = ""
        Dim lngID_Municipio As Integer = 0
        Dim strID_Municipio As String = ""
        Dim strDescr_Municipio As String = ""
        Dim strCodBairro As String = ""
        Dim lngID_Distrito As Integer = 0
        Dim strID_Distrito As String = ""
        Dim strDescr_Distrito As String = ""
        Dim strCodRua As String = ""
        Dim lngID_Bairro As Integer = 0
        Dim strID_Bairro As String = ""
        Dim strDescr_Bairro As String = ""
        Dim strCodCEP As String = ""
        Dim lngId_Rua As Integer = 0
        Dim strID_Rua As String = ""
        Dim strDescr_Rua As String = ""
        Dim strCEP As String = ""

        ' The button stays disabled until the end, because DoEvents inside the loop would
        ' otherwise let a second click start the import again halfway through.
        Button19.Enabled = False
        ' Foreign key checks are switched off so the four related tables can be truncated in any
        ' order and refilled parent by child. They are switched back on only after the loop.
        Call Executar("SET FOREIGN_KEY_CHECKS = 0;", True, True, 0)
        Call Executar("TRUNCATE " & mySqlDataBase & ".logra_bairro;", True, True, 0)
        Call Executar("TRUNCATE " & mySqlDataBase & ".logra_distrito;", True, True, 0)
        Call Executar("TRUNCATE " & mySqlDataBase & ".logra_municipio;", True, True, 0)
        Call Executar("TRUNCATE " & mySqlDataBase & ".logra_rua;", True, True, 0)


        ' RPAD makes every cep exactly 8 characters, padding on the right with zeros or cutting
        ' longer values. For example, "12345" becomes "12345000".
        strSql = "SELECT cod, nome, RPAD(cep, 8, '0') AS cep "
        strSql &= "FROM " & strBD_FatWin & ".logra "
        If Consultar(strSql, RS_FatWin, True, True) Then
            With ProgressBarEx4
                .Minimum = 0
                ' The bar runs from 0 to RecordCount − 1 and is stepped once per source row in the
                ' loop.
                .Maximum = RS_FatWin.RecordCount - 1
                .Value = 0
            End With

            Do While Not RS_FatWin.EOF
                strCodMuni = Strings.Left(RS_FatWin("cod").Value.ToString, 2)
                strCodDist = Mid(RS_FatWin("cod").Value.ToString, 3, 4)
                strCodBairro = Mid(RS_FatWin("cod").Value.ToString, 7, 2)
                strCodRua = Mid(RS_FatWin("cod").Value.ToString, 9, 3)
                strCodCEP = Strings.Right(RS_FatWin("cod").Value.ToString, 4)

                ' The tables were truncated at the start, so a match here can only be a municipio
                ' inserted earlier in this same run. This is how each municipio is created once
                ' and then reused. The SELECT names the table without the mySqlDataBase prefix
                ' used by the INSERT, so the connection's default schema must be that database.
                strSql = "SELECT id, descricao, descricao_uf "
                strSql &= "FROM logra_municipio "
                strSql &= "WHERE id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist, False) & "' "
                If Consultar(strSql, RS_Municipio, True, True) Then
                    Select Case RS_Municipio.RecordCount
                        Case 0
                            'VERIFICA SE O MUNICIPIO EXISTE
                            strSql = "SELECT nome, (SELECT uf FROM " & strBD_FatWin & ".uf WHERE cod = coduf) AS uf "
                            strSql &= "FROM " & strBD_FatWin & ".munic "
                            strSql &= "WHERE cod = '" & SetStringMySql(strCodMuni & strCodDist, False) & "' "
                            If Consultar(strSql, RS, True, True) Then
                                Select Case RS.RecordCount
                                    Case 0
                                        ' When the source has no row (or several rows) for this
                                        ' code, only a message is shown. lngID_Municipio then
                                        ' stays 0 and the descriptions stay empty from the
                                        ' previous row's reset, and the distrito, bairro and
                                        ' street inserts below still run with those values.
                                        MsgBox("Problemas!", vbExclamation)
                                    Case 1
                                        strDescr_Municipio = RS("nome").Value.ToString
                                        strDescr_UF = RS("uf").Value.ToString
                                        strSql = "INSERT INTO " & mySqlDataBase & ".logra_municipio SET "
                                        strSql &= "descricao = '" & SetStringMySql(strDescr_Municipio, False) & "', "
                                        strSql &= "descricao_uf = '" & SetStringMySql(strDescr_UF, False) & "', "
                                        strSql &= "id_usuario = " & usuario.id & ", "
                                        strSql &= "data_hora_usuario = LOCALTIME, "
                                        strSql &= "id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist, False) & "' "
                                        If Executar(strSql, True, True, 0) Then
                                            ' The new id is kept so the distrito, bairro and
                                            ' street rows of this source row can point to it.
                                            lngID_Municipio = GetLastInsertID(mySqlDataBase & ".logra_municipio")
                                        Else
                                            MsgBox("Problemas!", vbExclamation)
                                        End If
                                    Case Else
                                        MsgBox("Problemas!", vbExclamation)
                                End Select
                                RS.Close()
                            End If
                        Case 1
                            ' An existing municipio supplies its id and stored descriptions, which
                            ' are copied into every child row below.
                            lngID_Municipio = RS_Municipio("id").Value
                            strDescr_Municipio = RS_Municipio("descricao").Value.ToString
                            strDescr_UF = RS_Municipio("descricao_uf").Value.ToString
                        Case Else
                            MsgBox("Problemas!", vbExclamation)
                    End Select
                    RS_Municipio.Close()
                End If


                ' Distrito uses the 8-character key. It must come after the municipio step,
                ' because a new distrito row copies lngID_Municipio and the municipio and UF
                ' descriptions set there.
                strSql = "SELECT id, descricao "
                strSql &= "FROM logra_distrito "
                strSql &= "WHERE id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro, False) & "' "
                If Consultar(strSql, RS_Distrito, True, True) Then
                    Select Case RS_Distrito.RecordCount
                        Case 0
                            strSql = "SELECT nome "
                            strSql &= "FROM " & strBD_FatWin & ".distrito "
                            strSql &= "WHERE cod = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro, False) & "' "
                            If Consultar(strSql, RS, True, True) Then
                                Select Case RS.RecordCount
                                    Case 0
                                        MsgBox("Problemas!", vbExclamation)
                                    Case 1
                                        strDescr_Distrito = RS("nome").Value.ToString
                                        strSql = "INSERT INTO " & mySqlDataBase & ".logra_distrito SET "
                                        strSql &= "descricao = '" & SetStringMySql(strDescr_Distrito, False) & "', "
                                        ' The municipio id is written unquoted, so it becomes 0
                                        ' when the municipio step failed.
                                        strSql &= "id_municipio = " & lngID_Municipio & ", "
                                        strSql &= "descricao_municipio = '" & SetStringMySql(strDescr_Municipio, False) & "', "
                                        strSql &= "descricao_uf = '" & SetStringMySql(strDescr_UF, False) & "', "
                                        strSql &= "id_usuario = " & usuario.id & ", "
                                        strSql &= "data_hora_usuario = LOCALTIME, "
                                        strSql &= "id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro, False) & "' "
                                        If Executar(strSql, True, True, 0) Then
                                            lngID_Distrito = GetLastInsertID(mySqlDataBase & ".logra_distrito")
                                        Else
                                            MsgBox("Problemas!", vbExclamation)
                                        End If
                                    Case Else
                                        MsgBox("Problemas!", vbExclamation)
                                End Select
                                RS.Close()
                            End If
                        Case 1
                            ' An existing distrito is reused. Its id and name feed the bairro and
                            ' street rows of this source row.
                            lngID_Distrito = RS_Distrito("id").Value
                            strDescr_Distrito = RS_Distrito("descricao").Value.ToString
                        Case Else
                            MsgBox("Problemas!", vbExclamation)
                    End Select
                    RS_Distrito.Close()
                End If

                ' Bairro uses the 11-character key. A new bairro row copies the distrito and
                ' municipio ids and names, so both earlier steps must run first.
                strSql = "SELECT id, descricao "
                strSql &= "FROM logra_bairro "
                strSql &= "WHERE id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro & strCodRua, False) & "' "
                If Consultar(strSql, RS_Bairro, True, True) Then
                    Select Case RS_Bairro.RecordCount
                        Case 0
                            strSql = "SELECT nome "
                            strSql &= "FROM " & strBD_FatWin & ".bairro "
                            strSql &= "WHERE cod = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro & strCodRua, False) & "' "
                            If Consultar(strSql, RS, True, True) Then
                                Select Case RS.RecordCount
                                    Case 0
                                        MsgBox("Problemas!", vbExclamation)
                                    Case 1
                                        strDescr_Bairro = RS("nome").Value.ToString
                                        strSql = "INSERT INTO " & mySqlDataBase & ".logra_bairro SET "
                                        strSql &= "descricao = '" & SetStringMySql(strDescr_Bairro, False) & "', "
                                        ' Ids of failed parent steps are written as 0 here, as in
                                        ' the distrito insert.
                                        strSql &= "id_distrito = " & lngID_Distrito & ", "
                                        strSql &= "descricao_distrito = '" & SetStringMySql(strDescr_Distrito, False) & "', "
                                        strSql &= "id_municipio = " & lngID_Municipio & ", "
                                        strSql &= "descricao_municipio = '" & SetStringMySql(strDescr_Municipio, False) & "', "
                                        strSql &= "descricao_uf = '" & SetStringMySql(strDescr_UF, False) & "', "
                                        strSql &= "id_usuario = " & usuario.id & ", "
                                        strSql &= "data_hora_usuario = LOCALTIME, "
                                        strSql &= "id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro & strCodRua, False) & "' "
                                        If Executar(strSql, True, True, 0) Then
                                            lngID_Bairro = GetLastInsertID(mySqlDataBase & ".logra_bairro")
                                        Else
                                            MsgBox("Problemas!", vbExclamation)
                                        End If
                                    Case Else
                                        MsgBox("Problemas!", vbExclamation)
                                End Select
                                RS.Close()
                            End If
                        Case 1
                            ' An existing bairro is reused. Its id and name are copied into the
                            ' street row.
                            lngID_Bairro = RS_Bairro("id").Value
                            strDescr_Bairro = RS_Bairro("descricao").Value.ToString
                        Case Else
                            MsgBox("Problemas!", vbExclamation)
                    End Select
                    RS_Bairro.Close()
                End If

                ' The padded cep is reduced to its digits, turned into a number and formatted with
                ' a hyphen. This restores leading zeros: "12345000" gives "12345-000" and
                ' "01234567" gives 1234567, then "01234-567".
                strCEP = Format(Convert.ToInt32(GetNumericFromString(RS_FatWin("cep").Value.ToString)), "00000-000")
                ' One street row is inserted for every source row, even when a parent lookup
                ' failed. descricao_completa joins the street name, CEP, bairro, distrito,
                ' municipio and UF with " - ".
                strSql = "INSERT INTO " & mySqlDataBase & ".logra_rua SET "
                strSql &= "descricao = '" & SetStringMySql(RS_FatWin("nome").Value.ToString, False) & "', "
                strSql &= "cep = '" & strCEP & "', "
                strSql &= "descricao_completa = '" & SetStringMySql(RS_FatWin("nome").Value.ToString, False) & " - " & strCEP & " - " & SetStringMySql(strDescr_Bairro, False) & " - " & SetStringMySql(strDescr_Distrito, False) & " - " & SetStringMySql(strDescr_Municipio, False) & " - " & SetStringMySql(strDescr_UF, False) & "', "
                strSql &= "id_bairro = " & lngID_Bairro & ", "
                strSql &= "descricao_bairro = '" & SetStringMySql(strDescr_Bairro, False) & "', "
                strSql &= "id_distrito = " & lngID_Distrito & ", "
                strSql &= "descricao_distrito = '" & SetStringMySql(strDescr_Distrito, False) & "', "
                strSql &= "id_municipio = " & lngID_Municipio & ", "
                strSql &= "descricao_municipio = '" & SetStringMySql(strDescr_Municipio, False) & "', "
                strSql &= "descricao_uf = '" & SetStringMySql(strDescr_UF, False) & "', "
                ' The street's id_fatwin is the full segmented code, including the last four
                ' characters, so it is the most specific of the four keys.
                strSql &= "id_fatwin = '" & SetStringMySql(strCodMuni & strCodDist & strCodBairro & strCodRua & strCodCEP, False) & "', "
                strSql &= "id_usuario = " & usuario.id & ", "
                strSql &= "data_hora_usuario = LOCALTIME "
                ' A failed insert only shows a message naming the street. The loop goes on with
                ' the next source row.
                If Not Executar(strSql, True, True, 0) Then
                    MsgBox("Ocorreu um erro ao gravar o logradouro '" & RS_FatWin("nome").Value.ToString & "'!", vbExclamation)
                End If

                'Limpar Variáveis
                strCodMuni = ""
                ' The ids go back to 0 and the descriptions back to empty, so a failed lookup on
                ' the next row cannot reuse this row's municipio, distrito or bairro.
                strNomeMuni = ""
                strDescr_UF = ""
                strCodDist = ""
                lngID_Municipio = 0
                strID_Municipio = ""
                strDescr_Municipio = ""
                strCodBairro = ""
                lngID_Distrito = 0
                strID_Distrito = ""
                strDescr_Distrito = ""
                strCodRua = ""
                lngID_Bairro = 0
                strID_Bairro = ""
                strDescr_Bairro = ""
                strCodCEP = ""
                lngId_Rua = 0
                strID_Rua = ""
                strDescr_Rua = ""
                strCEP = ""

                ProgressBarEx4.PerformStep()
                RS_FatWin.MoveNext()
                ' DoEvents lets the form repaint and the progress bar move during the long loop.
                System.Windows.Forms.Application.DoEvents()
            Loop
            RS_FatWin.Close()
        End If


        ' Foreign key checks are turned back on, to match the switch-off before the truncation.
        Call Executar("SET FOREIGN_KEY_CHECKS = 1;", True, True, 0)
        Button19.Enabled = True
        MsgBox("Concluído!", vbInformation)
    End Sub

    ''' <summary>
    ''' Builds the parcelamento conclusion report for os_parcela id 3. The main query links
    ''' os_parcela to os through protocolo/sub_protocolo, and the user name comes from a correlated
    ''' subquery on nss.usuarios.
    ''' </summary>
    Private Sub Button20_Click(sender As Object, e As EventArgs) Handles Button20.Click
        Dim crReportDoc As New ReportDocument
        Dim strSql As String = ""
        Dim rc As Recordset = New Recordset
        Dim rcNf As Recordset = New Recordset
        Dim rcParc As Recordset = New Recordset

        strSql = "SELECT"
        strSql &= " protocolo,"
        strSql &= " sub_protocolo,"
        strSql &= " os.id_uc,"
        strSql &= " zlc,"
        strSql &= " os.nome,"
        strSql &= " valor_total_divida,"
        strSql &= " valor_parcelado,"
        strSql &= " quantidade_parcelas,"
        strSql &= " os.id_usuario,"
        strSql &= " os.data_hora_usuario,"
        strSql &= " (SELECT"
        strSql &= " nome"
        strSql &= " FROM nss.usuarios"
        strSql &= " WHERE nss.usuarios.id = os.id_usuario) AS nome_usuario,"
        strSql &= " DATA                AS data_solicitacao,"
        strSql &= " data_conclusao"
        strSql &= " FROM os_parcela, os"
        strSql &= " WHERE"
        strSql &= " protocolo=os.id AND"
        strSql &= " sub_protocolo=os.id_sub AND"
        strSql &= " os_parcela.id = 3"

        If Consultar(strSql, rc, True, True) Then
            If rc.RecordCount > 0 Then
                Try
                    ' The .rpt file is looked for in the rel folder under the application
                    ' directory. If it cannot be loaded, a message is shown and the handler
                    ' returns before any data is bound.
                    crReportDoc.Load(My.Application.Info.DirectoryPath & "\rel\relParcelamentoConclusao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `relParcelamentoConclusao.rpt`!", vbCritical)
                    Exit Sub
                End Try
                ' Subreports are found by name, so these strings must match the subreport names
                ' inside the .rpt file. The header subreport takes its data from
                ' GetCabecalhoRelatorio.
                crReportDoc.Subreports("cab_retrato.rpt").SetDataSource(GetCabecalhoRelatorio("30.12.09 - Parcelamento de Dívidas", "Protocolo: -", ""))
                ' If a subreport query fails, that subreport is left without a data source and the
                ' report still opens.
                If Consultar("select * from os_parcela_nf where id_parcela=3", rcNf, True, True) Then
                    crReportDoc.Subreports("relParcelamentoConclusaoNF").SetDataSource(rcNf)
                End If
                If Consultar("select numero_parcela parcela,valor from os_parcela_det where id_parcela=3", rcParc, True, True) Then
                    crReportDoc.Subreports("relParcalementoConclusaoParc").SetDataSource(rcParc)
                End If
                ' The main recordset is bound last. The viewer opens modeless, owned by this form.
                crReportDoc.SetDataSource(rc)
                Dim frmRel As New frmRelatorio
                frmRel.Text = "Conclusão de Parcelamento de Dívidas"
                frmRel.cryRpt = crReportDoc
                frmRel.Show(Me)
            Else
                ' The main query succeeded but returned no rows.
                MsgBox("Sem registros para imprimir!", vbExclamation)
            End If
        Else
            MsgBox("Erro ao consultar!", vbCritical)
        End If
    End Sub

    ''' <summary>
    ''' Writes a plain-text listing to a fixed path. The old file is deleted first, so the
    ''' StreamWriter opened in append mode starts empty. Encoding.Default writes in the system's
    ''' default code page.
    ''' </summary>
    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles Button21.Click
        Dim strSql As String
        Dim rc As Recordset = New Recordset
        Dim rcTx As Recordset = New Recordset
        Dim strConvenio As String = ""
        Dim strZona As String = ""
        Dim strLivro As String = ""
        Dim strConta As String = ""
        Dim strArquivo As String = "e:\temp\lc.txt"
        Dim sw As StreamWriter
        If File.Exists(strArquivo) Then
            File.Delete(strArquivo)
        End If
        sw = New StreamWriter(strArquivo, True, Encoding.Default)
        Dim strLinha As String = ""
        ' Only orders with no cancellation date and a set conclusion date are read. The zlc of
        ' each order comes from the uc table through a subquery.
        strSql = "select id_uc, (select zlc from uc where uc.id=os.id_uc) as zlc, id_class_comercial,descr_class_comercial from os where isnull(data_cancelamento) and not isnull(data_conclusao)"
        If Consultar(strSql, rc, True, True) Then
            If rc.RecordCount > 0 Then
                While Not rc.EOF
                    strConvenio = ""
                    strLinha = ""
                    ' Only the commercial class codes listed here get a convenio code. Any other
                    ' class leaves strConvenio empty, and the order is skipped with no output
                    ' line.
                    Select Case rc("id_class_comercial").Value.ToString
                        Case "30.01.01"
                            strConvenio = "904000001"
                        Case "30.07"
                            strConvenio = "904000002"
                        Case "20.06"
                            strConvenio = "904000003"
                        Case "30.02.01"
                            strConvenio = "904000004"
                        Case "30.02.02"
                            strConvenio = "904000005"
                        Case "30.05"
                            strConvenio = "904000006"
                        Case "30.12.06"
                            strConvenio = "904000011"
                        Case "30.12.07"
                            strConvenio = "904000012"
                    End Select
                    If strConvenio.Length > 0 Then
                        ' The zlc is cut into zona (first 3 characters), livro (next 2) and conta
                        ' (the rest). For example, "00112000345" gives "001", "12" and "000345".
                        strZona = Mid(rc("zlc").Value.ToString, 1, 3)
                        strLivro = Mid(rc("zlc").Value.ToString, 4, 2)
                        strConta = Mid(rc("zlc").Value.ToString, 6)
                        ' Every matching taxas row adds its own "ACHOU" line. When none match, a
                        ' single "NÃO ACHOU" line shows the searched zona, livro and conta.
                        strSql = "select * from fatwin.taxas where zona='" & SetStringMySql(strZona, False) & "' and livro='" & SetStringMySql(strLivro, False) & "' and conta='" & SetStringMySql(strConta, False) & "' and codigo='" & strConvenio & "'"
                        If Consultar(strSql, rcTx, True, True) Then
                            If rcTx.RecordCount > 0 Then
                                While Not rcTx.EOF
                                    strLinha &= rc("id_uc").Value & " ACHOU ZLC: " & rcTx("zona").Value.ToString & rcTx("livro").Value.ToString & rcTx("conta").Value.ToString & " Convênio:" & strConvenio & " OS: " & rc("id_class_comercial").Value.ToString & "-" & rc("descr_class_comercial").Value.ToString & vbCrLf
                                    rcTx.MoveNext()
                                End While
                            Else
                                strLinha &= rc("id_uc").Value & " NÃO ACHOU ZLC: " & strZona & strLivro & strConta & " Convênio:" & strConvenio & " OS: " & rc("id_class_comercial").Value.ToString & "-" & rc("descr_class_comercial").Value.ToString & vbCrLf
                            End If
                            rcTx.Close()
                        End If
                        ' strLinha is reset for each order, so only this order's lines are
                        ' written. If the taxas query fails, an empty string is written.
                        sw.Write(strLinha)
                    End If
                    rc.MoveNext()
                End While
            End If
        End If
        sw.Close()
        MsgBox("Concluído!")
    End Sub

    ''' <summary>
    ''' Reads an .xls workbook and saves it back over the same file. Rows with no matching uc, or
    ''' with a non-numeric conta part, are left as they were.
    ''' </summary>
    Private Sub Button22_Click(sender As Object, e As EventArgs) Handles Button22.Click
        If OpenFileDialog1.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        Dim fn As String = OpenFileDialog1.FileName
        Dim EF As New ExcelFile
        EF.LoadXls(fn, XlsOptions.None)
        Dim strLC As String = ""
        Dim strZLC As String = ""
        Dim strSql As String = ""
        Dim rc As Recordset = New Recordset
        ' Row 1 is skipped. lin is used directly in A1-style cell names, so "C2" is the first data
        ' cell.
        For lin As Integer = 2 To EF.Worksheets(0).Rows.Count
            strLC = EF.Worksheets(0).Cells("C" & lin).Value
            ' Column C holds livro and conta, while zona is always "001" and conta is padded to
            ' six digits. For example, "12345" gives "001" + "12" + "000345" = "00112000345". Rows
            ' whose conta part is empty or non-numeric are skipped.
            If Not IsNumeric(Mid(strLC, 3)) Then Continue For
            ' A conta part longer than six digits is kept whole by the format. For example,
            ' "121234567" gives "001121234567".
            strZLC = "001" & Mid(strLC, 1, 2) & Format(CDbl(Mid(strLC, 3)), "000000")
            strSql = "select id_ramal, situacao,data_desligamento from uc where zlc='" & SetStringMySql(strZLC, False) & "'"
            If Consultar(strSql, rc, True, True) Then
                If rc.RecordCount > 0 Then
                    ' When several uc rows share the zlc, only the first is used. The three values
                    ' go to columns DR, DS and DT, and a NULL data_desligamento becomes an empty
                    ' string.
                    EF.Worksheets(0).Cells("DR" & lin).Value = rc("situacao").Value.ToString
                    EF.Worksheets(0).Cells("DS" & lin).Value = rc("id_ramal").Value.ToString
                    EF.Worksheets(0).Cells("DT" & lin).Value = rc("data_desligamento").Value.ToString
                End If
                rc.Close()
            End If
        Next
        ' The workbook is written only after every row is processed, so an error midway leaves the
        ' file unchanged.
        EF.SaveXls(fn)
    End Sub

End Class
