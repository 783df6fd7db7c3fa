' Maintains the drp_drc table through a Windows form, which holds one DRP and one DRC indicator
' per UC code and competence period, using ADODB recordsets and SQL text run by
' classMySQL.Consultar and Executar. On load, the open competence from fechamento_competencia
' fills txtMesAno, and the grid lists that period's rows. Saving validates the fields and then
' inserts a row, or updates one when txtAnoMesPrincipal holds a key loaded by Editar; Excluir uses
' the same hidden field for the row being deleted. Most methods rebuild the numeric key ano_mes as
' YYYYMM from the MMYYYY text, while mes_ano_formatado stores MM/YYYY for display. A semicolon CSV
' import upserts rows, and a Crystal Reports document prints the current period.
Imports ADODB
Imports System.Globalization
Imports System.Text
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Public Class frmCadastroUC_DRP_DRC

    ''' <summary>
    ''' Opening the form first settles which competence is open, which also fills the grid, so the
    ''' other handlers can read the period from txtMesAno.
    ''' </summary>
    Private Sub frmCadastroUC_DRP_DRC_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CarregarCompetencia()
    End Sub

    ''' <summary>
    ''' KeyPress filter: any key other than a digit, backspace or '-' is swallowed by setting it to
    ''' NullChar through the ByRef argument. A '-' survives only when pNegativo is True and the box
    ''' is still empty, so a minus can only lead the number; with pNegativo False the box takes
    ''' digits and backspace only.
    ''' </summary>
    Private Sub NumeroInteger(ByRef pKeyChar As Char, ByRef pTextBox As TextBox, ByVal pNegativo As Boolean)
        If (pKeyChar < "0" Or pKeyChar > "9") Then
            If (Not (pKeyChar = "-" Or pKeyChar = ControlChars.Back)) Then
                pKeyChar = ControlChars.NullChar
            Else
                If pKeyChar = "-" = True Then
                    If pNegativo = True Then
                        If pTextBox.Text = "" Then 'Somente se não tiver nada
                            pKeyChar = "-"
                        Else
                            If pTextBox.Text.Length > 0 Then
                                pKeyChar = ControlChars.NullChar 'Senão nada
                            End If
                        End If
                    Else
                        pKeyChar = ControlChars.NullChar 'Senão nada
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Doubles each backslash and each single quote so the value can sit between single quotes in
    ''' MySQL text; for example a\b'c becomes a\\b''c.
    ''' </summary>
    Private Function EscaparTexto(ByVal valor As String) As String
        Return Replace(Replace(valor, "\", "\\"), "'", "''")
    End Function

    ''' <summary>
    ''' Returns the text unchanged when it parses as an invariant-culture number (so '.' is the
    ''' decimal mark), otherwise the literal NULL, so callers can splice the result into SQL without
    ''' quotes. Callers first replace ',' with '.', so 12,5 arrives as 12.5 and passes, while an
    ''' empty or non-numeric field becomes NULL in the column.
    ''' </summary>
    Private Function SomenteNumero(ByVal valor As String) As String
        Dim numero As Double
        If Double.TryParse(valor, NumberStyles.Float, CultureInfo.InvariantCulture, numero) Then Return valor
        Return "NULL"
    End Function

    ''' <summary>
    ''' pNegativo is False here, so the UC code accepts only digits and backspace.
    ''' </summary>
    Private Sub txtCodigoUC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtCodigoUC.KeyPress
        NumeroInteger(e.KeyChar, txtCodigoUC, False)
    End Sub

    Private Sub txtValorDRP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDRP.KeyPress
        Modulos.classPrincipal.SomenteDouble(e.KeyChar, txtValorDRP, False)
    End Sub

    Private Sub txtValorDRC_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtValorDRC.KeyPress
        Modulos.classPrincipal.SomenteDouble(e.KeyChar, txtValorDRC, False)
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enter moves down the fields in order: mês/ano, UC code, DRP, DRC, and on DRC it triggers
    ''' Salvar.
    ''' </summary>
    Private Sub txtMesAno_KeyDown(sender As Object, e As KeyEventArgs) Handles txtMesAno.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtCodigoUC.Focus()
        End If
    End Sub

    Private Sub txtCodigoUC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCodigoUC.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtValorDRP.Focus()
        End If
    End Sub

    Private Sub txtValorDRP_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorDRP.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtValorDRC.Focus()
        End If
    End Sub

    Private Sub txtValorDRC_KeyDown(sender As Object, e As KeyEventArgs) Handles txtValorDRC.KeyDown
        If e.KeyCode = Keys.Enter Then
            btSalvar.PerformClick()
        End If
    End Sub

    ''' <summary>
    ''' txtAnoMesPrincipal acts as the mode flag: btEditar fills it with the row's ano_mes, so a
    ''' non-empty value means update, and limparCampos empties it to return to insert.
    ''' </summary>
    Private Sub btSalvar_Click(sender As Object, e As EventArgs) Handles btSalvar.Click
        Dim strMensagem As String
        strMensagem = ""
        If Not VerificarCampos(strMensagem) Then
            MsgBox(strMensagem, MsgBoxStyle.Exclamation, "Informação requerida")
            Exit Sub
        End If
        If txtAnoMesPrincipal.Text.Length > 0 Then
            updadeRegistro()
        Else
            insertRegistro()
        End If
    End Sub

    ''' <summary>
    ''' Collects every problem instead of stopping at the first, so the user sees all missing fields
    ''' in one message; the result starts True and any failed check sets it False. The first message
    ''' uses plain assignment, which works because btSalvar passes an empty string.
    ''' </summary>
    Private Function VerificarCampos(ByRef mensagem As String) As Boolean

        VerificarCampos = True

        If Not (txtMesAno.Text.Length > 0) Then
            VerificarCampos = False
            mensagem = "O Campo mês/ano da competência é obrigátorio" & vbCrLf
        Else
            Dim strMesAno As String
            ' txtMesAno is read as MMYYYY: characters 1-2 are the month and 3-6 the year, rebuilt
            ' as 01/MM/YYYY for IsDate, which parses with the current culture. Text 123456 gives
            ' 01/12/3456.
            strMesAno = "01/" & Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4)
            If Not IsDate(strMesAno) Then
                VerificarCampos = False
                mensagem = "Mês/Ano de competência não está com as informações corretas." & vbCrLf
            End If
        End If

        If Not (txtCodigoUC.Text.Length > 0) Then
            VerificarCampos = False
            mensagem = mensagem & "O Campo código da UC é obrigátorio" & vbCrLf
        Else
            Dim strSql As String
            Dim objrst As New Recordset
            strSql = ""
            strSql = strSql & " SELECT `zona`, `livro`, `conta`, `cons_id`, `nome`, `id_antigo`, `id` "
            strSql = strSql & String.Format(" FROM `{0}`.`uc_faturamento` ", strBD_FatWin)
            ' rdbCodigo chooses the match column: when checked, the code is compared to id_antigo,
            ' otherwise to zona, livro and conta concatenated. If the query itself returns False,
            ' no message is added, so this check does not block saving.
            strSql = strSql & String.Format(" WHERE {0} = '{1}'", If(rdbCodigo.Checked, "`id_antigo`", "CONCAT(`zona`, `livro`, `conta`)"), EscaparTexto(txtCodigoUC.Text))
            If classMySQL.Consultar(strSql, objrst, True, True) Then
                If objrst.RecordCount < 1 Then
                    VerificarCampos = False
                    mensagem = mensagem & "A UC " & txtCodigoUC.Text & " não está cadastrada na tabela UC Faturamento" & vbCrLf
                End If
                objrst.Close()
            End If
        End If

        If Not (txtValorDRP.Text.Length > 0) Then
            VerificarCampos = False
            mensagem = mensagem & "O Campo indicador DRP é obrigátorio" & vbCrLf
        End If

        If Not (txtValorDRC.Text.Length > 0) Then
            VerificarCampos = False
            mensagem = mensagem & "O Campo indicador DRC é obrigátorio" & vbCrLf
        End If

    End Function

    ''' <summary>
    ''' Inserts only after a lookup on ano_mes plus codigo_uc finds no row, so each UC appears once
    ''' per period; on a hit the user is warned and focus returns to the code.
    ''' </summary>
    Private Sub insertRegistro()
        Dim sql As String
        Dim mesAnoFormatado As String
        Dim ano_mes_externo As Integer

        mesAnoFormatado = (Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4))
        ' A string concatenation converted implicitly to Integer: text 123456 gives year 3456 and
        ' month 12, so ano_mes = 345612. Text that is not numeric raises an exception at this
        ' conversion.
        ano_mes_externo = Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2)

        Dim rs As New Recordset
        sql = "Select * FROM drp_drc WHERE ano_mes =" & ano_mes_externo & " And codigo_uc = '" & EscaparTexto(txtCodigoUC.Text) & "'"
        classMySQL.Consultar(sql, rs, True, True)

        If rs.RecordCount > 0 Then
            MsgBox("Existe uma UC para essa competência cadastrada na base de dados.", MsgBoxStyle.Critical, "MelreLia")
            txtCodigoUC.Focus()
            rs.Close()
            Exit Sub
        Else
            rs.Close()
            sql = "insert into drp_drc set "
            sql = sql & "ano_mes=" & ano_mes_externo & ","
            sql = sql & "codigo_uc='" & EscaparTexto(txtCodigoUC.Text.Trim) & "',"
            ' Commas become dots before SomenteNumero, so a value typed as 7,25 is stored as 7.25
            ' and an empty box as NULL.
            sql = sql & "drp_indicador=" & SomenteNumero(Replace(txtValorDRP.Text.Trim, ",", ".")) & ","
            sql = sql & "drc_indicador=" & SomenteNumero(Replace(txtValorDRC.Text.Trim, ",", ".")) & ","
            sql = sql & "mes_ano_formatado='" & EscaparTexto(mesAnoFormatado) & "' "
            If Not Executar(sql, True, True, 0) Then Exit Sub
            MsgBox("Registro salvo com sucesso.", MsgBoxStyle.Information, "MelreLia")
            limparCampos()
            carregarRegistros()
            txtCodigoUC.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Returns the form to insert mode by clearing the hidden key and re-enabling the code box.
    ''' txtMesAno keeps its text but stays disabled, so later saves and carregarRegistros reuse the
    ''' period set by CarregarCompetencia.
    ''' </summary>
    Private Sub limparCampos()
        txtCodigoUC.Text = ""
        txtValorDRP.Text = ""
        txtValorDRC.Text = ""
        txtAnoMesPrincipal.Text = ""
        txtCodigoUC.Enabled = True
        txtMesAno.Enabled = False
    End Sub

    ''' <summary>
    ''' Refills the grid with every row of the period in txtMesAno, ordered by UC code. btEditar and
    ''' btExcluir read the grid by index in column order 0-4 (ano_mes, mes_ano_formatado, codigo_uc,
    ''' DRP, DRC). If the query returns False, the grid stays empty and the total shows 0.
    ''' </summary>
    Private Sub carregarRegistros()
        Dim totalRegistros As Integer = 0
        Dim ano_mes_externo As Integer
        ano_mes_externo = Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2)

        dgvApuracao.Rows.Clear()
        Dim rs As New Recordset
        Dim sql As String
        sql = "SELECT * FROM drp_drc WHERE ano_mes = " & ano_mes_externo & " ORDER BY codigo_uc "
        If Consultar(sql, rs, True, True) Then

            Do While Not rs.EOF
                ' Standard format gives two decimals with the current culture's group separators;
                ' under a culture with '.' grouping and ',' decimals, 1234.5 shows as 1.234,50,
                ' which is why btEditar strips the group separator.
                dgvApuracao.Rows.Add(rs.Fields("ano_mes").Value, _
                         rs.Fields("mes_ano_formatado").Value, _
                         rs.Fields("codigo_uc").Value, _
                         Format(rs.Fields("drp_indicador").Value, "Standard"), _
                         Format(rs.Fields("drc_indicador").Value, "Standard"))
                rs.MoveNext()
                totalRegistros = totalRegistros + 1
            Loop
            dgvApuracao.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter 'ano_mes
            dgvApuracao.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter 'mes_ano_formatado
            dgvApuracao.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight 'codigo_uc
            dgvApuracao.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter 'drp_indicador
            dgvApuracao.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter 'drc_indicador
            dgvApuracao.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            rs.Close()
        End If
        lblTotal.Text = "Total de Registros: " & totalRegistros
    End Sub

    Private Sub btAtualizar_Click(sender As Object, e As EventArgs) Handles btAtualizar.Click
        carregarRegistros()
    End Sub

    ''' <summary>
    ''' The hidden key takes the selected row's ano_mes only for the delete; on No, or when Executar
    ''' returns False, it is restored so an edit in progress keeps its key. After a successful
    ''' delete limparCampos clears it.
    ''' </summary>
    Private Sub btExcluir_Click(sender As Object, e As EventArgs) Handles btExcluir.Click
        If dgvApuracao.Rows.Count > 0 Then
            Dim strUC As String
            Dim strAnoMesAnterior As String = txtAnoMesPrincipal.Text

            txtAnoMesPrincipal.Text = dgvApuracao.Item(0, dgvApuracao.CurrentRow.Index).Value
            strUC = dgvApuracao.Item(2, dgvApuracao.CurrentRow.Index).Value
            If MsgBox("Deseja realmente excluir esse registro - UC " & strUC & " ?", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                txtAnoMesPrincipal.Text = strAnoMesAnterior
                Exit Sub
            End If
            Dim sql As String
            sql = "delete from drp_drc where ano_mes =" & txtAnoMesPrincipal.Text & " and codigo_uc = '" & EscaparTexto(strUC) & "'"
            If Not Executar(sql, True, True, 0) Then
                txtAnoMesPrincipal.Text = strAnoMesAnterior
                Exit Sub
            End If
            MsgBox("Registro excluído com sucesso.", MsgBoxStyle.Information, "Confirmação")
            carregarRegistros()
            limparCampos()
        Else
            MsgBox("Não existe registro para exclusão !", MsgBoxStyle.Information, "Atenção")
        End If
    End Sub

    ''' <summary>
    ''' Copies the selected row into the fields and locks the code and period boxes, since those two
    ''' values form the key in the update's WHERE clause. Removing the group separator turns
    ''' 1.234,50 into 1234,50, which updadeRegistro then sends as 1234.50.
    ''' </summary>
    Private Sub btEditar_Click(sender As Object, e As EventArgs) Handles btEditar.Click

        If dgvApuracao.Rows.Count > 0 Then

            txtAnoMesPrincipal.Text = dgvApuracao.Item(0, dgvApuracao.CurrentRow.Index).Value 'ano_mes
            txtMesAno.Text = dgvApuracao.Item(1, dgvApuracao.CurrentRow.Index).Value 'mes_ano_formatado
            txtCodigoUC.Text = dgvApuracao.Item(2, dgvApuracao.CurrentRow.Index).Value 'codigo_uc
            txtValorDRP.Text = Replace(CStr(dgvApuracao.Item(3, dgvApuracao.CurrentRow.Index).Value), CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "") 'drp_indicador
            txtValorDRC.Text = Replace(CStr(dgvApuracao.Item(4, dgvApuracao.CurrentRow.Index).Value), CultureInfo.CurrentCulture.NumberFormat.NumberGroupSeparator, "") 'drc_indicador
            txtCodigoUC.Enabled = False
            txtMesAno.Enabled = False

        Else
            MsgBox("Não existe registro para editar !", MsgBoxStyle.Information, "Atenção")
        End If

    End Sub

    ''' <summary>
    ''' Updates only the two indicators of the row that matches ano_mes and the trimmed UC code,
    ''' rebuilding ano_mes from txtMesAno as insertRegistro does. When Executar returns False, the
    ''' fields are left as they were so the user can retry.
    ''' </summary>
    Private Sub updadeRegistro()
        Dim sql As String
        Dim mesAnoFormatado As String
        Dim ano_mes_externo As Integer

        mesAnoFormatado = (Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4))
        ano_mes_externo = Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2)

        sql = "update drp_drc set "
        sql = sql & "drp_indicador=" & SomenteNumero(Replace(txtValorDRP.Text.Trim, ",", ".")) & ","
        sql = sql & "drc_indicador=" & SomenteNumero(Replace(txtValorDRC.Text.Trim, ",", ".")) & " "
        sql = sql & " WHERE ano_mes=" & ano_mes_externo & " AND codigo_uc='" & EscaparTexto(txtCodigoUC.Text.Trim) & "'"

        If Not Executar(sql, True, True, 0) Then Exit Sub
        MsgBox("Registro atualizado com sucesso.", MsgBoxStyle.Information, "MelreLia")
        limparCampos()
        carregarRegistros()
        txtCodigoUC.Focus()
    End Sub

    ''' <summary>
    ''' Applies the same MMYYYY check as VerificarCampos before printing and returns focus to
    ''' txtMesAno on a bad value.
    ''' </summary>
    Private Sub btImprimir_Click(sender As Object, e As EventArgs) Handles btImprimir.Click
        If Not (txtMesAno.Text.Length > 0) Then
            MsgBox("Selecione o mês/ano da Competência para impressão.", MsgBoxStyle.Critical, "MelreLia")
            Exit Sub
        Else
            Dim strMesAno As String
            strMesAno = "01/" & Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4)
            If Not IsDate(strMesAno) Then
                MsgBox("Mês/Ano não está com as informações corretas.", MsgBoxStyle.Exclamation, "MelreLia")
                txtMesAno.Focus()
                Exit Sub
            End If
        End If

        imprimirIndicadores()
    End Sub


    ''' <summary>
    ''' Shows a wait window, loads the period's rows ordered by UC into a recordset, and binds it to
    ''' the report file under rel in the application folder; the header subreport gets its own
    ''' source from GetCabecalhoRelatorio. The wait window closes whether the report opens, the file
    ''' is missing or no rows are found. The ReportDocument goes to frmRelatorio, which shows it
    ''' non-modally.
    ''' </summary>
    Private Sub imprimirIndicadores()
        Dim rel As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim frm As New Apoio.UI.frmAguarde("Aguarde a impressão")
        frm.Show(Me)
        Dim sql As String = ""
        Dim objrst As New Recordset
        Dim strArquivoRel As String

        Dim ano_mes_externo As Integer

        ano_mes_externo = Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2)

        sql = "SELECT * FROM `drp_drc` where `ano_mes` = " & ano_mes_externo & " ORDER BY `codigo_uc` "

        strArquivoRel = "\rel\RelConsultaDRCs.rpt"

        If classMySQL.Consultar(sql, objrst, True, True) Then
            If objrst.RecordCount > 0 Then
                If System.IO.File.Exists(My.Application.Info.DirectoryPath & strArquivoRel) = True Then
                    rel.Load(My.Application.Info.DirectoryPath & strArquivoRel)
                    rel.SetDataSource(objrst)
                    rel.Subreports("relatorioCabecalhoPadrao.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Título", "Sub-Título", ""))

                    Dim frmShow As New Apoio.UI.frmRelatorio
                    frmShow.cryRpt = rel
                    frmShow.Show(Me)

                Else
                    MsgBox("Relatório não encontrado.", MsgBoxStyle.Critical, "MelreLia.Net")
                End If
            Else
                MsgBox("Não existe informações para geração do relatório.", MsgBoxStyle.Critical, "MelreLia.Net")
            End If
        Else
            MsgBox("Não existe informações para geração do relatório.", MsgBoxStyle.Critical, "MelreLia.Net")
        End If
        objrst = Nothing
        frm.Close()
        frm = Nothing

    End Sub

    Private Sub btImportar_Click(sender As Object, e As EventArgs) Handles btImportar.Click
        Importar()
    End Sub

    ''' <summary>
    ''' Reads a semicolon-separated UTF-8 file in which the first line is a header and is skipped,
    ''' and the first blank line ends the import. Each data row is upserted into drp_drc by ano_mes
    ''' and codigo_uc through updateImportacao or insertImportacao, and the grid then reloads.
    ''' Cancelling the dialog leaves FileName empty, so File.Exists is False and only the form is
    ''' re-enabled.
    ''' </summary>
    Private Sub Importar()
        Dim strArquivo As String
        Dim arquivoCSV As System.IO.StreamReader
        Dim linha As Integer
        Dim colunaMesAno As String
        Dim colunaCodigoUC As String
        Dim colunaNomeUC As String
        Dim colunaDRPIndicador As String
        Dim colunaDRCIndicador As String
        Dim strSQL As String
        Dim iCol As Integer
        Dim strTextoLinha As String
        Dim strTextoColuna As String
        Dim objrst As New Recordset
        Dim ano_mes_externo As Integer
        Dim mes_ano As String

        ofd.Title = "Abir arquivo texto de CSV"
        ofd.Filter = "Arquivos Textos (*.csv)|*.csv"
        ofd.FileName = ""
        ofd.ShowDialog(Me)

        strArquivo = ofd.FileName
        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)
        ' The form stays disabled while rows are written and is re-enabled on every ending path.
        Me.Enabled = False

        If System.IO.File.Exists(strArquivo) = True Then

            ' ANALYZE TABLE runs once before reading, and its result is not checked.
            strSQL = "ANALYZE TABLE `drp_drc`"
            classMySQL.Executar(strSQL, True, True, 0)

            arquivoCSV = New System.IO.StreamReader(strArquivo, System.Text.Encoding.UTF8)
            Try

            linha = 1

            Do While Not (arquivoCSV.EndOfStream) ' Loop até encontrar o final das linhas do arquivo
                strTextoLinha = arquivoCSV.ReadLine

                If Not (strTextoLinha = "") Then
                    If Not (linha = 1) Then

                        ' Each InStr/Mid pair cuts one field off the front of the line. If a ';'
                        ' is missing, InStr returns 0 and Mid gets a length of -1, which raises an
                        ' exception that the Catch reports; rows written before that line stay in
                        ' the table.
                        iCol = InStr(strTextoLinha, ";")
                        colunaCodigoUC = Mid(strTextoLinha, 1, iCol - 1)
                        strTextoLinha = Mid(strTextoLinha, iCol + 1)

                        iCol = InStr(strTextoLinha, ";")
                        colunaMesAno = Mid(strTextoLinha, 1, iCol - 1)
                        strTextoLinha = Mid(strTextoLinha, iCol + 1)

                        iCol = InStr(strTextoLinha, ";")
                        colunaDRPIndicador = Mid(strTextoLinha, 1, iCol - 1)
                        strTextoLinha = Mid(strTextoLinha, iCol + 1)

                        iCol = InStr(strTextoLinha, ";")
                        colunaDRCIndicador = Mid(strTextoLinha, 1, iCol - 1)
                        strTextoLinha = Mid(strTextoLinha, iCol + 1)

                        ' Everything after the fourth ';' is kept whole, so further separators
                        ' remain inside this value.
                        colunaNomeUC = strTextoLinha

                        ' The third field is padded to two digits and used as the month: row
                        ' 123;3456;7;... gives ano_mes 345607, mes_ano 07/3456 and, after the
                        ' 15-character zero padding, UC code 000000000000123.
                        If Len(colunaDRPIndicador) = 1 Then
                            colunaDRPIndicador = "0" & colunaDRPIndicador
                        End If

                        colunaCodigoUC = colunaCodigoUC.PadLeft(15, "0"c)
                        ano_mes_externo = colunaMesAno & colunaDRPIndicador

                        mes_ano = colunaDRPIndicador & "/" & colunaMesAno

                        strSQL = "SELECT * FROM drp_drc WHERE ano_mes =" & ano_mes_externo & " and codigo_uc = '" & EscaparTexto(colunaCodigoUC) & "'"
                        classMySQL.Consultar(strSQL, objrst, True, True)

                        ' An existing row is updated and a missing one is inserted, so
                        ' re-importing a file overwrites rows instead of duplicating them. The
                        ' fourth field is passed as the DRP value and the remaining text as the
                        ' DRC value.
                        If objrst.RecordCount > 0 Then
                            updateImportacao(ano_mes_externo, colunaCodigoUC, colunaDRCIndicador, colunaNomeUC)
                        Else
                            insertImportacao(ano_mes_externo, colunaCodigoUC, mes_ano, colunaDRCIndicador, colunaNomeUC)
                        End If

                        objrst.Close()

                    End If
                Else
                    Exit Do
                End If

                linha = linha + 1

            Loop
            Catch ex As Exception
                ' On any error, the form is re-enabled and the wait window closed before leaving;
                ' Finally still closes the reader on this Exit Sub.
                Me.Enabled = True
                frm.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Importação")
                Exit Sub
            Finally
                arquivoCSV.Close()
            End Try

            Me.Enabled = True
            frm.Close()
            MsgBox("Importação realizada com sucesso.", MsgBoxStyle.Information, "Importação")
            limparCampos()
            carregarRegistros()
        Else
            Me.Enabled = True
            frm.Close()
        End If
    End Sub

    ''' <summary>
    ''' Update half of the import upsert, matching on ano_mes and UC code; when Executar returns
    ''' False, only this call ends, and the import loop moves on to the next line.
    ''' </summary>
    Private Sub updateImportacao(ByVal ano_mes As String, ByVal uc As String, ByVal drp As String, ByVal drc As String)
        Dim sql As String
        sql = "update drp_drc set "
        sql = sql & "drp_indicador=" & SomenteNumero(Replace(drp, ",", ".")) & ","
        sql = sql & "drc_indicador=" & SomenteNumero(Replace(drc, ",", ".")) & " "
        sql = sql & " WHERE ano_mes=" & ano_mes & " AND codigo_uc='" & EscaparTexto(uc) & "'"
        If Not Executar(sql, True, True, 0) Then Exit Sub
    End Sub

    ''' <summary>
    ''' Insert half of the import upsert: it writes the mes_ano built by Importar and, like
    ''' updateImportacao, turns commas into dots and non-numeric values into NULL.
    ''' </summary>
    Private Sub insertImportacao(ByVal ano_mes As String, ByVal uc As String, ByVal mes_ano As String, ByVal drp As String, ByVal drc As String)
        Dim sql As String
        sql = "insert into drp_drc set "
        sql = sql & "ano_mes=" & ano_mes & ","
        sql = sql & "codigo_uc='" & EscaparTexto(uc) & "',"
        sql = sql & "drp_indicador=" & SomenteNumero(Replace(drp, ",", ".")) & ","
        sql = sql & "drc_indicador=" & SomenteNumero(Replace(drc, ",", ".")) & ","
        sql = sql & "mes_ano_formatado='" & EscaparTexto(mes_ano) & "' "
        If Not Executar(sql, True, True, 0) Then Exit Sub
    End Sub

    ''' <summary>
    ''' Finds the open competence, a fechamento_competencia row whose fechado is NULL or 0, puts mes
    ''' followed by ano in txtMesAno and loads its rows. When the query returns False, finds no rows
    ''' or is at EOF, the user may open one with FrmInicioCompetencia; if the dialog leaves
    ''' competenciaOK True, the method calls itself again. This repeats until a competence is found,
    ''' the user answers No, or the flag stays False.
    ''' </summary>
    Private Sub CarregarCompetencia()
        Try
            Dim SQL As String = String.Empty
            Dim objRst As New ADODB.Recordset

            Dim strMesAtual As String = String.Empty
            Dim strAnoAtual As String = String.Empty

            ' Reset before the query so only a value set during FrmInicioCompetencia.ShowDialog
            ' triggers the reload.
            competenciaOK = False

            SQL = "Select * from fechamento_competencia where ifnull(fechado,0)=0 "
            If classMySQL.Consultar(SQL, objRst, True, True) Then

                If objRst.RecordCount > 0 Then
                    If Not objRst.EOF Then
                        ' Only the first record is read, and a NULL mes or ano becomes an empty
                        ' string; mes 12 and ano 3456 give 123456.
                        strMesAtual = IIf(IsDBNull(objRst.Fields("mes").Value), "", objRst.Fields("mes").Value)
                        strAnoAtual = IIf(IsDBNull(objRst.Fields("ano").Value), "", objRst.Fields("ano").Value)
                        txtMesAno.Text = strMesAtual & strAnoAtual
                        carregarRegistros()
                    Else

                        If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                            Try
                                ' Closing a recordset that the query never opened can throw, so
                                ' each close is wrapped and its error ignored.
                                If Not objRst Is Nothing Then objRst.Close()
                            Catch ex As Exception
                            End Try
                            Exit Sub
                        Else
                            FrmInicioCompetencia.ShowDialog()
                            If competenciaOK Then
                                Try
                                    If Not objRst Is Nothing Then objRst.Close()
                                Catch ex As Exception
                                End Try
                                CarregarCompetencia()
                            End If
                        End If

                    End If
                Else

                    If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                        Try
                            If Not objRst Is Nothing Then objRst.Close()
                        Catch ex As Exception

                        End Try
                        Exit Sub
                    Else
                        FrmInicioCompetencia.ShowDialog()
                        If competenciaOK Then
                            Try
                                If Not objRst Is Nothing Then objRst.Close()
                            Catch ex As Exception

                            End Try
                            CarregarCompetencia()
                        End If
                    End If

                End If
            Else

                If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                    Try
                        If Not objRst Is Nothing Then objRst.Close()
                    Catch ex As Exception

                    End Try
                    Exit Sub
                Else
                    FrmInicioCompetencia.ShowDialog()
                    If competenciaOK Then
                        Try
                            If Not objRst Is Nothing Then objRst.Close()
                        Catch ex As Exception

                        End Try
                        CarregarCompetencia()
                    End If
                End If

            End If

            ' Final close for paths that did not already close the recordset; an error from
            ' closing it a second time is swallowed as well.
            Try
                If Not objRst Is Nothing Then objRst.Close()
            Catch ex As Exception

            End Try

        Catch ex As Exception
            ' Any other error while loading appears in a message box, and the form stays open.
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
