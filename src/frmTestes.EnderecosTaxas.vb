' Handlers on the frmTestes form each run one independent job against MySQL through classMySQL:
' printing reports, copying address fields from the consum table of the strBD_FatWin database into
' consumidor, writing gaps in matricula ids to a text file, and inserting capital-share fees into
' convenios_taxas_diversos. SQL is built as strings and run either with classMySQL.Consultar,
' which fills ADODB recordsets, or with classMySQL.Executar. Results and errors are reported
' through MsgBox. The handlers share no state, and each creates its own recordsets and SQL.
Imports Modulos
Imports Modulos.classPrincipal
Imports Relatorio.UI
Imports ADODB

Partial Public Class frmTestes
    Inherits System.Windows.Forms.Form

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        ' The IIf condition is the literal True, so the table argument is always
        ' "uc_nova_ligacao".
        ImprimeCargaInstalada("20140729142441", 8, "SOLICITAÇÃO DE LIGAÇÃO DEFINITIVA DE ENERGIA ELÉTRICA", "30.01 - Ligação Nova", Me, False, 2, "consumidor", IIf(True, "uc_nova_ligacao", "uc"))
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Dim r As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim strSql As String = ""
        Dim rsC As New ADODB.Recordset


        ' Selects one fixed row, and the report receives cpf_cnpj under the alias cpf.
        strSql = "SELECT nome,cpf_cnpj cpf,rg,endereco,cidade,bairro,cep,telefone "
        strSql += "from uc_nova_ligacao "
        strSql += "where id=145"

        ' A failed query reaches the final Else, while a successful query with zero rows shows a
        ' separate warning.
        If classMySQL.Consultar(strSql, rsC, True) Then
            If rsC.RecordCount > 0 Then
                Try
                    ' The report path is relative to the executable's directory, and a file that
                    ' cannot be loaded ends the handler before any data is bound.
                    r.Load(My.Application.Info.DirectoryPath & "\rel\TermoDoacao_Selritra.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `TermoDoacao_Selritra.rpt`!", MsgBoxStyle.Critical)
                    Exit Sub
                End Try

                ' The first subreport gets the header table from GetCabecalhoRelatorio and the
                ' main report gets the recordset; Subreports(0) needs the report to contain at
                ' least one subreport.
                r.Subreports(0).SetDataSource(classPrincipal.GetCabecalhoRelatorio("30.01 - Nova Ligação", "Protocolo: -"))
                r.SetDataSource(rsC)

                Dim frm As New Apoio.UI.frmRelatorio

                frm.Text = "Termo de Doação de Materiais"
                frm.cryRpt = r
                frm.Show(Me)
            Else
                MsgBox("Sem registros para imprimir!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If

    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim strSql As String = ""
        Dim rsC As New ADODB.Recordset
        Dim strSqlF As String = ""
        Dim rsF As New ADODB.Recordset


        ' Only consumers with a non-null consreg_fatwin are processed, and each is matched against
        ' the consum table of the strBD_FatWin database.
        strSql = "SELECT `id`, `consreg_fatwin` "
        strSql += "FROM `consumidor` "
        strSql += "WHERE `consreg_fatwin` IS NOT NULL "

        If classMySQL.Consultar(strSql, rsC, True) Then
            If rsC.RecordCount > 0 Then
                ' With 3 rows the bar runs from 0 to 2 and advances once per row.
                Me.ProgressBarEx1.Minimum = 0
                Me.ProgressBarEx1.Maximum = rsC.RecordCount - 1
                Me.ProgressBarEx1.Value = 0

                Do Until rsC.EOF
                    strSqlF = "SELECT `codend`, `end`, `numero`, `complement`, `lote`, `quadra`, `cep`, `bairro`, `distrito`, `cidade`, `uf` "
                    strSqlF += "FROM `" & classPrincipal.strBD_FatWin & "`.`consum` "
                    ' consreg_fatwin is concatenated without quotes, so it is used as a numeric
                    ' literal.
                    strSqlF += "WHERE `consreg` = " & rsC("consreg_fatwin").Value & " "

                    If classMySQL.Consultar(strSqlF, rsF, True) Then
                        ' The update runs only when exactly one consum row matches, so zero or
                        ' several matches leave the consumer unchanged.
                        If rsF.RecordCount = 1 Then
                            'Atualiza os dados do consumidor MelreLia

                            strSql = "UPDATE `consumidor` SET "

                            ' A null codend also gives an empty string through ToString, so both
                            ' cases store NULL.
                            If rsF("codend").Value.ToString = "" Then
                                strSql += "`id_endereco` = NULL, "
                            Else
                                strSql += "`id_endereco` = " & rsF("codend").Value & ", "
                            End If

                            ' Each text value passes through SetStringMySql before it is wrapped
                            ' in quotes.
                            strSql += "`endereco` = '" & SetStringMySql(rsF("end").Value.ToString) & "', "
                            strSql += "`numero` = '" & SetStringMySql(rsF("numero").Value.ToString) & "', "
                            strSql += "`complemento` = '" & SetStringMySql(rsF("complement").Value.ToString) & "', "
                            strSql += "`lote` = '" & SetStringMySql(rsF("lote").Value.ToString) & "', "
                            strSql += "`quadra` = '" & SetStringMySql(rsF("quadra").Value.ToString) & "', "
                            strSql += "`cep` = '" & SetStringMySql(rsF("cep").Value.ToString) & "', "
                            strSql += "`bairro` = '" & SetStringMySql(rsF("bairro").Value.ToString) & "', "
                            strSql += "`distrito` = '" & SetStringMySql(rsF("distrito").Value.ToString) & "', "
                            strSql += "`municipio` = '" & SetStringMySql(rsF("cidade").Value.ToString) & "', "
                            strSql += "`uf` = '" & SetStringMySql(rsF("uf").Value.ToString) & "' "

                            strSql += "WHERE `id` = " & rsC("id").Value & " "

                            ' A failed update is reported for that consumer, and the loop
                            ' continues with the next one.
                            If Not classMySQL.Executar(strSql) Then
                                MsgBox("Ocorreu um erro ao atualizar o endereço do consumidor '" & rsC("id").Value & "'!", MsgBoxStyle.Critical)
                            End If
                        End If

                        ' rsF is reused on every iteration and is closed here only when its query
                        ' succeeded.
                        rsF.Close()
                    End If

                    ' DoEvents lets the form repaint the progress bar while the loop runs.
                    Me.ProgressBarEx1.PerformStep()
                    rsC.MoveNext()
                    Application.DoEvents()
                Loop
            End If
        End If
    End Sub

    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        ' The wait form is shown modeless and is closed after the scan, before the file is
        ' written.
        Dim frmW As New Apoio.UI.frmAguarde

        frmW.Show(Me)

        Dim sql As String = ""
        Dim rs As New ADODB.Recordset
        Dim i As Integer = 1
        Dim strMatric As String = ""

        ' Ascending order is required by the gap search below.
        sql = "SELECT `id` "
        sql += "FROM `matricula` "
        sql += "ORDER BY `id` "

        If classMySQL.Consultar(sql, rs, True) Then
            Do Until rs.EOF
                ' i is the next expected id, starting at 1. For ids 1,2,4, the ids at i=1 and i=2
                ' match and the recordset advances; at i=3 the id 4 is greater, so 3 is recorded
                ' without advancing; at i=4 the record is consumed and the loop ends. Each missing
                ' id becomes one line.
                If rs("id").Value > i Then
                    strMatric += CStr(i) & vbCrLf
                Else
                    rs.MoveNext()
                End If

                i += 1
            Loop

            rs.Close()
        End If

        frmW.Close()

        Try
            ' The file goes to a fixed path at the root of C:, and a write failure shows an error
            ' message instead of propagating.
            System.IO.File.WriteAllText("C:\matricula.txt", strMatric)
            MsgBox("Arquivo ""matricula.txt"" gravado em ""C:\""!", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Não foi possível gravar o arquivo ""matricula.txt"" em ""C:\""!", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Dim id_consumidor As Integer = 0
        ' The consumer id, uc id and protocol numbers are fixed values written into both rows.
        Dim id_uc As Integer = 500
        Dim protocolo As Double = 0
        Dim sub_protocolo As Double = 0

        ' Fee codes come from configuration, and their descriptions are looked up by num in the
        ' codigos table.
        Dim codigo_geracao As String = GetConfig("cooperativa.CapitalSocial.Geração.Fatwin.codigo")
        Dim codigo_distribuicao As String = GetConfig("cooperativa.CapitalSocial.Distribuição.Fatwin.codigo")
        Dim descricao_distribuicao As String = GetValorCampoTabela("descri", strBD_FatWin & ".codigos", "num='" & SetStringMySql(codigo_distribuicao) & "'")
        Dim descricao_geracao As String = GetValorCampoTabela("descri", strBD_FatWin & ".codigos", "num='" & SetStringMySql(codigo_geracao) & "'")
        Dim tipo As String = GetValorCampoTabela("tipo", "uc", "id=" & id_uc)
        Dim valor_distribuicao As Double = 0
        Dim valor_geracao As Double = 0

        ' Only tipo "F" uses the PF amounts; any other value uses the PJ amounts.
        If tipo = "F" Then
            valor_distribuicao = CDbl(GetConfig("cooperativa.CapitalSocial.Distribuição.PF"))
            valor_geracao = CDbl(GetConfig("cooperativa.CapitalSocial.Geração.PF"))
        Else
            valor_distribuicao = CDbl(GetConfig("cooperativa.CapitalSocial.Distribuição.PJ"))
            valor_geracao = CDbl(GetConfig("cooperativa.CapitalSocial.Geração.PJ"))
        End If

        Dim referencia As String = GetValorCampoTabela("valorpar", strBD_FatWin & ".config", "nomepar='MESANOFATURAMENTO'")
        ' The config value holds month/year, so prefixing "01/" gives the first day of that month,
        ' parsed with the current culture; the end date is the last day of the same month.
        Dim data_inicio As Date = Convert.ToDateTime("01/" & referencia)
        Dim data_termino As Date = data_inicio.AddMonths(1).AddDays(-1)

        ' Both dates move one month ahead. For reference month 01, the start becomes day 1 of
        ' month 02, and the end moves from day 31 to day 28 or 29 because AddMonths clamps to the
        ' shorter month. referencia is then rewritten to the new month.
        data_inicio = data_inicio.AddMonths(1)
        data_termino = data_termino.AddMonths(1)
        referencia = Format(data_inicio, "MM/yyyy")

        Dim strSQL As String = ""

        ' Each fee is inserted only when its configured amount is positive. id_codigo is
        ' concatenated without quotes, so the configured code must be numeric text.
        If valor_distribuicao > 0 Then
            strSQL = "INSERT INTO `convenios_taxas_diversos` SET "
            strSQL += "`id_consumidor` = " & id_consumidor & ", "
            strSQL += "`id_uc` = " & id_uc & ", "
            strSQL += "`id_codigo` = " & codigo_distribuicao & ", "
            strSQL += "`descricao` = '" & SetStringMySql(descricao_distribuicao) & "', "
            strSQL += "`referencia` = '" & referencia & "', "
            strSQL += "`valor` = " & SetDoubleMySql(valor_distribuicao) & ", "
            strSQL += "`data_inicio` = '" & Format(data_inicio, "yyyy-MM-dd") & "', "
            strSQL += "`data_termino` = '" & Format(data_termino, "yyyy-MM-dd") & "', "
            strSQL += "`id_usuario` = " & usuario.id & ","
            ' The timestamp is formatted in MySQL's datetime layout.
            strSQL += "`data_hora_usuario` = '" & Format(GetDataHoraMySQL, "yyyy-MM-dd HH:mm:ss") & "',"
            strSQL += "`id_class_comercial`='30.01',"
            strSQL += "`protocolo`=" & SetDoubleMySql(protocolo) & ","
            strSQL += "`sub_protocolo`=" & SetDoubleMySql(sub_protocolo)

            ' A failed insert is reported. The next insert still runs.
            If Not classMySQL.Executar(strSQL) Then
                MsgBox("Ocorreu um erro ao gravar a taxa de capital social de distribuição!", MsgBoxStyle.Critical)
            End If
        End If

        ' The geração row mirrors the distribution insert, using its own code, description and
        ' amount.
        If valor_geracao > 0 Then
            strSQL = "INSERT INTO `convenios_taxas_diversos` SET "
            strSQL += "`id_consumidor` = " & id_consumidor & ", "
            strSQL += "`id_uc` = " & id_uc & ", "
            strSQL += "`id_codigo` = " & codigo_geracao & ", "
            strSQL += "`descricao` = '" & SetStringMySql(descricao_geracao) & "', "
            strSQL += "`referencia` = '" & referencia & "', "
            strSQL += "`valor` = " & SetDoubleMySql(valor_geracao) & ", "
            strSQL += "`data_inicio` = '" & Format(data_inicio, "yyyy-MM-dd") & "', "
            strSQL += "`data_termino` = '" & Format(data_termino, "yyyy-MM-dd") & "', "
            strSQL += "`id_usuario` = " & usuario.id & ","
            strSQL += "`data_hora_usuario` = '" & Format(GetDataHoraMySQL, "yyyy-MM-dd HH:mm:ss") & "',"
            strSQL += "`id_class_comercial`='30.01',"
            strSQL += "`protocolo`=" & SetDoubleMySql(protocolo) & ","
            strSQL += "`sub_protocolo`=" & SetDoubleMySql(sub_protocolo)

            If Not classMySQL.Executar(strSQL) Then
                MsgBox("Ocorreu um erro ao gravar a taxa de capital social de geração!", MsgBoxStyle.Critical)
            End If
        End If

    End Sub

    ''' <summary>
    ''' This handler is empty, so clicking the button has no effect.
    ''' </summary>
    Private Sub Button17_Click(sender As Object, e As EventArgs) Handles Button17.Click

    End Sub

    ''' <summary>
    ''' This handler is also empty.
    ''' </summary>
    Private Sub Button18_Click(sender As Object, e As EventArgs) Handles Button18.Click

    End Sub

End Class
