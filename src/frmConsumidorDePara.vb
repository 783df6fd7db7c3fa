' Merges one consumer into another across the main database and the FatWin database. CarregaGrade
' lists consumer rows whose name belongs to a duplicated name and CPF/CNPJ pair. Leaving either id
' box runs CarregaDadosConsumidor, which shows that consumer's details and FatWin consreg and
' fills two grids with per-table row counts. The transfer button walks the source grids inside one
' transaction, where UpdateConsumidor repoints or deletes the source's rows. It commits only when
' every executed statement succeeded. Export writes the homonym grid to an .xls file in a chosen
' folder.
Imports ADODB
Imports ADODB.ObjectStateEnum
Imports Modulos

Public Class frmConsumidorDePara
	''' <summary>
	''' Parallel to istrChavesLC: the table at index i is searched and updated through the column at
	''' the same index. The two consumer tables come last and are keyed by their own id.
	''' </summary>
	Dim istrTabelasLC() As String = {"anexoiii_ressarcimento", "atendimento_comercial", "carga", "consumidor_nis", "convenios_taxas_diversos", "eleicao_local", "matricula", "os", "os_historico", "tarifa_social", "temp_convenio", "uc", "uc_auditoria", "uc_interface_auditoria", "uc_nova_ligacao", "consumidor", "consumidor_auditoria"}
	Dim istrChavesLC() As String = {"id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id_consumidor", "id", "id"}

	''' <summary>
	''' Parallel to istrChavesFW. A table appears twice when the consumer sits in two of its
	''' columns, as unida_alt does with cons_id_old and cons_id_new. Each pair gets its own grid row
	''' and its own update.
	''' </summary>
	Dim istrTabelasFW() As String = {"autoleitura", "bonusitaipu", "concorte", "consumipalm", "consumos", "convenio115_cadastro", "convenios", "declaracao_debito", "declaracao_debito_faturas", "descontoprovisorio", "devolucao_manual", "duplicidade_pagamento", "eleicao_unidade", "eleicao", "hist_cons", "medidores_historico", "multajuros", "nf", "nftransicao", "precomediolivre", "reclamacao", "ressarcimento_nivel_tensao", "sobretaxa", "taxas", "unida", "unida_lc_auditoria", "unidade_consumidora", "unidB", "unidb_lc_auditoria", "leitmensal", "unida_alt", "unida_alt", "unidb_alt", "unidb_alt", "leitura", "eleicao_local", "consum_lc_auditoria", "consum"}
	Dim istrChavesFW() As String = {"cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id", "cons_id_old", "cons_id_new", "cons_id_old", "cons_id_new", "id_consumidor", "consreg", "consreg", "consreg"}

	''' <summary>
	''' Replaced by a new workbook on every export, in DefineCabecalhoExcel.
	''' </summary>
	Dim iexfArquivo As New GemBox.Spreadsheet.ExcelFile
	Dim istrCaminho As String = ""
	Dim istrAquivo As String = ""

	''' <summary>
	''' Me.Owner must be set when the form is shown, because its icon is read here.
	''' </summary>
	Private Sub frmConsumidorDePara_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		'Define o icone do formulário
		Me.Icon = Me.Owner.Icon
		CarregaGrade()
	End Sub
	Private Sub CarregaGrade()
		'Carrega os dados do consumidor
		Dim lstrListaNomes As String = ""
		Dim lstrSql As String = ""
		Dim lAdoRs As New ADODB.Recordset

		dgvHomonimos.Columns.Clear()

		lstrListaNomes = ""
		' Groups rows with matricula above zero by name plus CPF/CNPJ and keeps only the pairs
		' seen more than once. Only the names are collected.
		lstrSql = "SELECT `nome`, `cpf_cnpj`, COUNT(*) `qtde` FROM `consumidor` WHERE `matricula`> 0 GROUP BY 1,2 HAVING `qtde` > 1 "
		If classMySQL.Consultar(lstrSql, lAdoRs, True, True) Then
			With lAdoRs
				If .State = adStateOpen Then
					If .RecordCount > 0 Then
						Do Until .EOF
							' Builds a quoted, comma-separated list for the IN clause. Backslashes
							' and single quotes are doubled so each name stays one MySQL string
							' literal. A null name becomes ''.
							lstrListaNomes &= IIf(lstrListaNomes <> "", ",", "") & "'" & Replace(Replace(IIf(IsDBNull(lAdoRs.Fields("nome").Value), "", lAdoRs.Fields("nome").Value), "\", "\\"), "'", "''") & "'"
							.MoveNext()
						Loop
					End If
					.Close()
				End If
			End With
		End If

		If lstrListaNomes <> "" Then
			lstrSql = "SELECT `matricula`, `id`, `consreg_fatwin`, `nome`, `cpf_cnpj`, `rg`, `ie`, `data_nascimento`, `data_cadastro` "
			lstrSql &= "  FROM `consumidor` "
			' Lists every consumer with a collected name, with no matricula or CPF/CNPJ filter.
			' For example, if "ANA" appears twice with the same CPF, all ANA rows show, including
			' those with another CPF.
			lstrSql &= " WHERE `nome` IN(" & lstrListaNomes & ") "
			lstrSql &= " ORDER BY `nome` ASC, `cpf_cnpj` ASC, `id` ASC"
			classMySQL.FillDataGrid(lstrSql, dgvHomonimos)
		End If
		lAdoRs = Nothing
	End Sub

	Private Sub btnConsumidorDePara_Click(sender As Object, e As EventArgs) Handles btnConsumidorDePara.Click
		Dim lblnRetorno As Boolean = False
		Dim lblnAux As Boolean = False
		Dim lstrTabela As String = ""
		Dim lstrCampo As String = ""
		Dim llngFatura As Long = 0
		Dim llngNota As Long = 0
		Dim lstrSql As String = ""
		Dim lAdoRs As New ADODB.Recordset

		' Both ids must be numeric and different before anything is written.
		If Not IsNumeric(txtConsumidorDe.Text) OrElse Not IsNumeric(txtConsumidorPara.Text) OrElse CLng(txtConsumidorDe.Text) = CLng(txtConsumidorPara.Text) Then
			MsgBox("Informe consumidores válidos e diferentes.", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
			Exit Sub
		End If
		' The main and FatWin statements all run on this one connection, so a single COMMIT or
		' ROLLBACK below ends both.
		classMySQL.dbConnection.Execute("START TRANSACTION")

		With dgvTabelasDe
			' The grid holds only tables that had rows for the source when its box was last left.
			' With an empty grid, lblnRetorno stays False and the work is rolled back without a
			' message.
			For f As Integer = 0 To .Rows.Count - 1

				lstrTabela = .Item("tabela", f).Value
				lstrCampo = .Item("campo", f).Value

				'Atualiza dados da base atual
				lblnRetorno = UpdateConsumidor(classPrincipal.mySqlDataBase, lstrTabela, lstrCampo, txtConsumidorDe.Text, txtConsumidorPara.Text, IIf(lstrTabela <> "consumidor" And lstrTabela <> "consumidor_auditoria", True, False), False)
				If Not lblnRetorno Then
					' Moving the counter to the last index ends the loop after this pass and keeps
					' the failure in lblnRetorno.
					f = .Rows.Count - 1
				End If
			Next
		End With

		If lblnRetorno Then
			' FatWin rows are left alone when both customers share the same consreg value,
			' including both being 0, and when the source has no consreg (0).
			If txtConsRegDe.Text <> txtConsRegPara.Text AndAlso Val(txtConsRegDe.Text) <> 0 Then
				With dgvFatWinDe
					For f As Integer = 0 To .Rows.Count - 1

						lstrTabela = .Item("tabela", f).Value
						lstrCampo = .Item("campo", f).Value

						' For these FatWin tables, the source's rows are deleted rather than moved
						' to the target.
						If lstrTabela = "eleicao" Or lstrTabela = "hist_cons" Or lstrTabela = "eleicao_local" Or
								lstrTabela = "consum_lc_auditoria" Or lstrTabela = "consum" Then

							lblnAux = False
						Else
							lblnAux = True
						End If

						'Atualiza registros no FatWin
						lblnRetorno = UpdateConsumidor(classPrincipal.strBD_FatWin, lstrTabela, lstrCampo, txtConsRegDe.Text, txtConsRegPara.Text, lblnAux, lblnAux)
						If Not lblnRetorno Then
							f = .Rows.Count - 1
						End If
					Next
				End With
			End If

			' If the FatWin step was skipped or its grid was empty, the value from the
			' main-database loop decides.
			If lblnRetorno Then
				'Confirma a transação com o banco de dados
				classMySQL.dbConnection.Execute("COMMIT")

				MsgBox("Transferido com sucesso.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
			Else
				'Reverte a transação com o banco de dados
				classMySQL.dbConnection.Execute("ROLLBACK")
			End If
		Else
			'Reverte a transação com o banco de dados
			classMySQL.dbConnection.Execute("ROLLBACK")
		End If
	End Sub

	''' <summary>
	''' ablnAux selects repointing over deletion. ablnFatura is not read here. Any exception is
	''' shown to the user and returns False, which makes the caller roll back.
	''' </summary>
	Private Function UpdateConsumidor(ByVal astrDatabase As String, ByVal astrTabela As String, ByVal astrColuna As String, ByVal alngConsDe As Long, ByVal alngConsPara As Long, ByVal ablnAux As Boolean, ByVal ablnFatura As Boolean) As Boolean

		Dim lblnExiste As Boolean = False
		Dim blnRetorno As Boolean = False
		Dim lstrSql As String = ""

		Try
			If ablnAux Then
				' Tables with a unit column are always updated. For other tables, rows already
				' held by the target cause the source's rows to be deleted instead. Example,
				' moving 10 to 20: if 20 already has rows, DELETE WHERE col = 10 runs; otherwise
				' UPDATE SET col = 20 WHERE col = 10 runs.
				If Not VerificaExisteColunaUnidade(astrTabela, astrDatabase) Then
					lblnExiste = VerificaRegistroTabela(astrColuna, astrTabela, astrDatabase, astrColuna & " = " & alngConsPara)
				End If

				If Not lblnExiste Then
					lstrSql = "UPDATE " & astrDatabase & "." & astrTabela & " SET "
					lstrSql &= astrColuna & " = " & alngConsPara & " "
					lstrSql &= " WHERE " & astrColuna & " = " & alngConsDe & " "
					classMySQL.dbConnection.Execute(lstrSql)
				Else
					lstrSql = "DELETE FROM " & astrDatabase & "." & astrTabela & " WHERE " & astrColuna & " = " & alngConsDe & " "
					classMySQL.dbConnection.Execute(lstrSql)
				End If
			Else
				lstrSql = "DELETE FROM " & astrDatabase & "." & astrTabela & " WHERE " & astrColuna & " = " & alngConsDe & " "
				classMySQL.dbConnection.Execute(lstrSql)
			End If

			blnRetorno = True
		Catch ex As Exception
			blnRetorno = False
			MsgBox(ex.Message, vbExclamation, classPrincipal.strTituloMensagem)
		End Try

		Return blnRetorno
	End Function
	Private Sub txtConsumidorDe_GotFocus(sender As Object, e As EventArgs) Handles txtConsumidorDe.GotFocus
		With txtConsumidorDe
			.SelectionStart = 0
			.SelectionLength = .Text.Length
		End With
	End Sub
	Private Sub txtConsumidorDe_LostFocus(sender As Object, e As EventArgs) Handles txtConsumidorDe.LostFocus
		If IsNumeric(txtConsumidorDe.Text) Then
			CarregaDadosConsumidor(CLng(txtConsumidorDe.Text), lblConsumidorDe, dgvTabelasDe, dgvFatWinDe, txtConsRegDe)
		End If
	End Sub
	Private Sub txtConsumidorPara_GotFocus(sender As Object, e As EventArgs) Handles txtConsumidorPara.GotFocus
		With txtConsumidorPara
			.SelectionStart = 0
			.SelectionLength = .Text.Length
		End With
	End Sub

	Private Sub txtConsumidorPara_LostFocus(sender As Object, e As EventArgs) Handles txtConsumidorPara.LostFocus
		If IsNumeric(txtConsumidorPara.Text) Then
			CarregaDadosConsumidor(CLng(txtConsumidorPara.Text), lblConsumidorPara, dgvTabelasPara, dgvFatWinPara, txtConsRegPara)
		End If
	End Sub

	''' <summary>
	''' Controls are passed in so the same routine fills either the source side or the target side.
	''' </summary>
	Private Sub CarregaDadosConsumidor(ByVal alngIdConsumidorLc As Long, ByRef alblConsumidor As Label,
									   ByRef adgvAuxLc As DataGridView, ByRef adgvAuxFw As DataGridView, ByRef atxtConsReg As TextBox)
		Dim ilngConsFatWin As Long = 0
		Dim lstrSql As String = ""
		Dim lAdoRs As New ADODB.Recordset

		'Carrega nome do consumidor, caso já tenha sido informado
		lstrSql = "SELECT * "
		lstrSql &= "  FROM `consumidor` "
		lstrSql &= " WHERE `id` = " & alngIdConsumidorLc & " "
		' If no row is found, the label is cleared, the consreg box shows 0, and FatWin
		' is searched for id 0.
		alblConsumidor.Text = ""
		atxtConsReg.Text = ilngConsFatWin
		If classMySQL.Consultar(lstrSql, lAdoRs, True, True) Then
			With lAdoRs
				If .State = adStateOpen Then
					If .RecordCount > 0 Then
						' A null consreg_fatwin is treated as 0. The FatWin grid is then counted
						' for id 0.
						ilngConsFatWin = IIf(IsDBNull(lAdoRs.Fields("consreg_fatwin").Value), 0, lAdoRs.Fields("consreg_fatwin").Value)
						atxtConsReg.Text = ilngConsFatWin

						alblConsumidor.Text = IIf(IsDBNull(lAdoRs.Fields("nome").Value), "", lAdoRs.Fields("nome").Value) & vbNewLine &
											  "CPF/CNPJ: " & IIf(IsDBNull(lAdoRs.Fields("cpf_cnpj").Value), "", lAdoRs.Fields("cpf_cnpj").Value) & vbNewLine &
											  "RG: " & IIf(IsDBNull(lAdoRs.Fields("rg").Value), "", lAdoRs.Fields("rg").Value) & vbNewLine &
											  "IE: " & IIf(IsDBNull(lAdoRs.Fields("ie").Value), "", lAdoRs.Fields("ie").Value) & vbNewLine &
											  "Nascto: " & IIf(IsDBNull(lAdoRs.Fields("data_nascimento").Value), "", lAdoRs.Fields("data_nascimento").Value) & vbNewLine &
											  "Matr.: " & IIf(IsDBNull(lAdoRs.Fields("matricula").Value), "", lAdoRs.Fields("matricula").Value) & vbNewLine &
											  "FatWin: " & IIf(IsDBNull(lAdoRs.Fields("consreg_fatwin").Value), "", lAdoRs.Fields("consreg_fatwin").Value) & vbNewLine
					End If

					.Close()
				End If
			End With

			'Carrega tabelas MelreLia
			CarregaTabelas(adgvAuxLc, classPrincipal.mySqlDataBase, alngIdConsumidorLc, istrTabelasLC, istrChavesLC)

			'Carrega tabelas FatWin
			CarregaTabelas(adgvAuxFw, classPrincipal.strBD_FatWin, ilngConsFatWin, istrTabelasFW, istrChavesFW)
		End If
		lAdoRs = Nothing
	End Sub

	''' <summary>
	''' The arrays arrive as Object so LBound and UBound work on either pair of parallel arrays.
	''' </summary>
	Private Sub CarregaTabelas(ByRef adgvAux As DataGridView, ByVal astrDataBase As String, ByVal alngIdConsumidor As Long, ByVal astrTabelas As Object, ByVal astrChaves As Object)
		Dim lstrSql As String = ""
		Dim lstrSqlAux As String = ""

		adgvAux.Columns.Clear()
		lstrSql = "SELECT `seq`, `tabela`, `campo`, SUM(`qtde`) `qtde` FROM (" & vbNewLine

		For i As Integer = LBound(astrTabelas) To UBound(astrTabelas)
			lstrSqlAux &= IIf(lstrSqlAux <> "", " UNION " & vbNewLine, "")
			' The literal seq i keeps repeated table names distinct and stops UNION from merging
			' two otherwise identical count rows.
			lstrSqlAux &= "SELECT " & i & " `seq`, '" & astrTabelas(i) & "' `tabela`, '" & astrChaves(i) & "' `campo`, COUNT(*) `qtde` " & vbNewLine
			lstrSqlAux &= "  FROM " & astrDataBase & "." & astrTabelas(i) & " " & vbNewLine
			' With GROUP BY, a table that has no matching rows yields no row at all, so only
			' tables that hold the consumer appear in the grid.
			lstrSqlAux &= " WHERE " & astrChaves(i) & " = " & alngIdConsumidor & " " & vbNewLine
			lstrSqlAux &= " GROUP BY 1,2,3 " & vbNewLine
		Next

		lstrSql &= lstrSqlAux & ") `tabelas` GROUP BY 1,2,3"

		classMySQL.FillDataGrid(lstrSql, adgvAux)
	End Sub

	Private Sub btnRecarregaHomonimos_Click(sender As Object, e As EventArgs) Handles btnRecarregaHomonimos.Click
		CarregaGrade()
	End Sub

	Private Sub txtConsumidorDe_TextChanged(sender As Object, e As EventArgs) Handles txtConsumidorDe.TextChanged
	End Sub
	''' <summary>
	''' Returns True when the table has a unit-style column: several candidate names for a schema
	''' whose name starts with "fatwin", otherwise only id_uc. A failed query returns False.
	''' </summary>
	Private Function VerificaExisteColunaUnidade(ByVal astrTabela As String, ByVal astrDataBase As String) As Boolean
		Dim lstrBuscaCampo As String = ""
		Dim lblnRetorno As Boolean = False
		Dim lsttSql As String = ""
		Dim lAdoRs As New ADODB.Recordset

		If Microsoft.VisualBasic.Left(astrDataBase, 6) = "fatwin" Then
			lstrBuscaCampo = "'unid_id','id_unid','unid_id_new','unid_id_old','zlc','zona'"
		Else
			lstrBuscaCampo = "'id_uc'"
		End If

		' table_schema must match the database name exactly for any column to be found.
		lsttSql = "SELECT * FROM `information_schema`.`COLUMNS` WHERE `table_schema` = '" & astrDataBase & "' AND `table_name` = '" & astrTabela & "' AND column_name IN(" & lstrBuscaCampo & ")"
		If classMySQL.Consultar(lsttSql, lAdoRs, True, True) Then
			With lAdoRs
				If .State = adStateOpen Then
					If .RecordCount > 0 Then
						lblnRetorno = True
					Else
						lblnRetorno = False
					End If
				End If
			End With
		End If
		lAdoRs = Nothing

		Return lblnRetorno
	End Function

	''' <summary>
	''' Builds SELECT field FROM [db.]table [WHERE criterion] and returns True when at least one row
	''' comes back. A failed query counts as no rows, so UpdateConsumidor then takes the UPDATE
	''' path.
	''' </summary>
	Private Function VerificaRegistroTabela(ByVal pCampo As String, ByVal pTabela As String, Optional ByVal pDatabase As String = "", Optional pCriterio As String = "") As Boolean
		Dim blnRetorno As Boolean = False
		Dim strSql As String = ""
		Dim rs As New ADODB.Recordset

		Try
			strSql = "SELECT " & pCampo & " FROM "
			If pDatabase <> "" Then
				strSql &= pDatabase & "."
			End If
			strSql &= pTabela & " "
			If pCriterio.Length > 0 Then
				strSql &= "WHERE " & pCriterio & " "
			End If
			If classMySQL.Consultar(strSql, rs, True, True) Then
				With rs
					If .State = adStateOpen Then
						blnRetorno = .RecordCount > 0
						.Close()
					End If
				End With
			End If

			Return blnRetorno
		Catch ex As Exception
			Return False
		End Try
	End Function

	Private Sub ExportaExcel()
		Dim lngMatricula As Long = 0
		Dim lngIdConsumidor As Long = 0
		Dim lngConsFatWin As Long = 0
		Dim lstrNome As String = ""
		Dim lstrCpfCnpj As String = ""
		Dim lstrRg As String = ""
		Dim lstrIe As String = ""
		Dim ldatDataNascto As Date = DateValue("01/01/1900")
		Dim ldatDataCadastro As Date = DateValue("01/01/1900")

		With dgvHomonimos
			' Data rows start at sheet row 1, below the header row written by
			' DefineCabecalhoExcel.
			For f As Integer = 0 To .RowCount - 1
				lngMatricula = IIf(IsDBNull(.Item("matricula", f).Value), 0, .Item("matricula", f).Value)
				lngIdConsumidor = .Item("id", f).Value
				lngConsFatWin = IIf(IsDBNull(.Item("consreg_fatwin", f).Value), 0, .Item("consreg_fatwin", f).Value)

				lstrNome = IIf(IsDBNull(.Item("nome", f).Value), "", .Item("nome", f).Value)
				lstrCpfCnpj = IIf(IsDBNull(.Item("cpf_cnpj", f).Value), "", .Item("cpf_cnpj", f).Value)
				lstrRg = IIf(IsDBNull(.Item("rg", f).Value), "", .Item("rg", f).Value)
				lstrIe = IIf(IsDBNull(.Item("ie", f).Value), "", .Item("ie", f).Value)
				' Null dates fall back to 01/01/1900 so the Date variables always receive a value.
				ldatDataNascto = IIf(IsDBNull(.Item("data_nascimento", f).Value), "01/01/1900", .Item("data_nascimento", f).Value)
				ldatDataCadastro = IIf(IsDBNull(.Item("data_cadastro", f).Value), "01/01/1900", .Item("data_cadastro", f).Value)

				With iexfArquivo.Worksheets("Plan1")
					.Cells(f + 1, 0).Value = lngMatricula
					.Cells(f + 1, 1).Value = lngIdConsumidor
					.Cells(f + 1, 2).Value = lngConsFatWin

					.Cells(f + 1, 3).Value = lstrNome
					.Cells(f + 1, 4).Value = lstrCpfCnpj
					.Cells(f + 1, 5).Value = lstrRg
					.Cells(f + 1, 6).Value = lstrIe
					.Cells(f + 1, 7).Value = ldatDataNascto
					.Cells(f + 1, 8).Value = ldatDataCadastro
				End With
			Next
		End With

		' The file name is fixed, and the file is written into the folder chosen in
		' DefineCabecalhoExcel.
		iexfArquivo.SaveXls(istrCaminho & "\Socios_Matricula_diferente.xls")
	End Sub
	''' <summary>
	''' Must run before ExportaExcel: it creates the "Plan1" sheet with the header row and sets
	''' istrCaminho.
	''' </summary>
	Private Sub DefineCabecalhoExcel()
		iexfArquivo = New GemBox.Spreadsheet.ExcelFile()

		With iexfArquivo
			.Worksheets.Add("Plan1")

			.Worksheets("Plan1").Cells(0, 0).Value = "Matrícula"
			.Worksheets("Plan1").Cells(0, 1).Value = "Código"
			.Worksheets("Plan1").Cells(0, 2).Value = "Cd.Fatwin"


			.Worksheets("Plan1").Cells(0, 3).Value = "Nome"
			.Worksheets("Plan1").Cells(0, 4).Value = "Cpf/Cnpj"
			.Worksheets("Plan1").Cells(0, 5).Value = "R.G."
			.Worksheets("Plan1").Cells(0, 6).Value = "I.E."
			.Worksheets("Plan1").Cells(0, 7).Value = "Nascto"
			.Worksheets("Plan1").Cells(0, 8).Value = "Cadastro"
		End With

		'Define caminho de gravação
		If fbdAux.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
			istrCaminho = fbdAux.SelectedPath
		Else
			istrCaminho = ""
		End If
		' An empty path means no folder was chosen and the export is skipped.
	End Sub

	Private Sub btnExporta_Click(sender As Object, e As EventArgs) Handles btnExporta.Click
		' The header and folder choice come first, and export runs only when a folder was chosen.
		DefineCabecalhoExcel()
		If istrCaminho <> "" Then ExportaExcel()
	End Sub
End Class
