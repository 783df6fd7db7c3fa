' Windows form that computes, for each consumer unit, an amount to refund from how far its DRP and
' DRC indicators exceed the latest stored targets, and shows the rows in dgvDRP_DRC. It also
' closes the monthly competence by exporting two XML files and inserting credit rows. The
' competence lives in txtMesAno as MMYYYY text (two-digit month, then four-digit year), and
' queries filter on it as a YYYYMM integer. The grid passes data between steps: calcular or
' buscarCompetenciaSalva fill it and set contadorEUSD and contadorRes, then salvarDadosGrid,
' salvarFaturamentoConvenio and gerarArquivoS02 read those rows and totals back. The export writes
' the S01 file, then the S02 file, inserts credits, and only then closes the current competence
' and opens the next one.
Imports CrystalDecisions.CrystalReports.Engine

Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Xml.Serialization

Imports ADODB
Imports Modulos

Public Class FrmCalculoDRP_DRC

    ''' <summary>
    ''' Count of grid rows whose subtotal and ressarcir are both positive. It is reset and rebuilt
    ''' by calcular and buscarCompetenciaSalva, and gerarArquivoS02 writes it as the QTUCTRPA value.
    ''' It is a Double, so the TOTAL row shows it with two decimals.
    ''' </summary>
    Private contadorEUSD As Double
    ''' <summary>
    ''' Sum of each qualifying row's ressarcir, with each value rounded to two decimals before it is
    ''' added. For example, 10.004 and 5.126 add up as 10.00 + 5.13 = 15.13. The total feeds
    ''' PGUCTRPA in the S02 file.
    ''' </summary>
    Private contadorRes As Double

    ' Set by salvarFaturamentoConvenio: False when a credit insert did not succeed.
    Private convenioSalvo As Boolean

    ''' <summary>
    ''' Carregar regras iniciais para a tela
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub FrmCalculoDRP_DRC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Carregar competência
        Call carregarCompetencia()

        ' btXml starts disabled so no export can run before the grid holds rows.
        ' buscarCompetenciaSalva below enables it again when saved rows exist. carregarCompetencia
        ' has to run first because every later step reads txtMesAno.
        btAtualizar.Enabled = True
        btXml.Enabled = False

        ' Obter os cálculos que foram salvos anteriormente
        Call buscarCompetenciaSalva()
    End Sub

    ''' <summary>
    ''' Realizar calculo de DRP e DRC
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub calcular()
        ' Rebuilds the grid from billing data. One query returns each drp_drc row of the
        ' competence with its invoice item values. Each row's refund is then computed against the
        ' targets from buscarMetas, and a final TOTAL row carries the two counters.
        Dim strSQL As String

        ' Recordsets
        Dim rs1 As New ADODB.Recordset
        Dim rs2 As New ADODB.Recordset

        Dim contadorReg As Integer = 0

        ' Valor de metas
        Dim Meta_DRP As Double = 0.0
        ' Both targets stay 0.0 when drp_drc_metas has no rows, and then any positive indicator
        ' counts as above target.
        Dim Meta_DRC As Double = 0.0

        ' Stops before the CInt conversion below, which would throw on empty text.
        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência para realizar os calculos.", vbCritical + vbOKOnly, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If

        ' buscarMetas fills both targets ByRef. compMesAno then swaps the MMYYYY text into YYYYMM:
        ' "032024" gives "2024" & "03" = 202403.
        Call buscarMetas(Meta_DRP, Meta_DRC)

        ' Competência
        Dim compMesAno As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))

        ' Limpar grid
        dgvDRP_DRC.Rows.Clear()

        ' Each drp_drc row is matched to a billing unit either by id_antigo or by its last 11
        ' characters equal to zona+livro+conta, then to that unit's invoices. The WHERE clause
        ' tests nf columns, so drp_drc rows with no invoice for the month (nf NULL) are dropped. A
        ' unit with several matching invoices gives several grid rows.
        strSQL = ""
        strSQL += " SELECT `nf`.`zona`, " & vbNewLine
        strSQL += "        `nf`.`livro`, " & vbNewLine
        strSQL += "        `nf`.`conta`, " & vbNewLine
        strSQL += "        `nf`.`cons_id`, " & vbNewLine
        strSQL += "        `uc_fatf`.`nome`, " & vbNewLine
        strSQL += "        `uc_fatf`.`id_antigo`, " & vbNewLine
        strSQL += "        `nf`.`unid_id`, " & vbNewLine
        strSQL += "        `uc_fatf`.`id`, " & vbNewLine
        strSQL += "        `drp_drc`.`codigo_uc`, " & vbNewLine
        strSQL += "        `drp_drc`.`drp_indicador`, " & vbNewLine
        strSQL += "        `drp_drc`.`drc_indicador`, " & vbNewLine
        strSQL += "        `nf`.`ta`, " & vbNewLine
        strSQL += "        `nf`.`grupo`, " & vbNewLine
        strSQL += "        `nf`.`codClas`, " & vbNewLine
        strSQL += "        `nf`.`dataleit`, " & vbNewLine
        strSQL += "        `nf`.`dataleitant`, " & vbNewLine
        strSQL += "        `nf`.`mesano_ref`, " & vbNewLine
        strSQL += "        `nf`.`mesano`, " & vbNewLine
        strSQL += "        `nf`.`ta`, " & vbNewLine
        strSQL += "        `nf`.`numnf`, " & vbNewLine
        strSQL += "        `nf`.`itensserv`, " & vbNewLine
        ' Calls BUSCAVALORITEM on the invoice's item list with one item code per column. For band
        ' 1 the item code depends on the row: codclas '9105' takes precedence; otherwise
        ' characters 3-4 of ta choose the B1, B2 or B3 code. Anything else gets the '0000000000'
        ' code. For example, a ta whose third and fourth characters are "B2" uses '01B2011201'.
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, CASE WHEN `codclas` = '9105'          THEN '01B1021101' " & vbNewLine
        strSQL += "                                                             WHEN MID(`nf`.`ta`, 3, 2) = 'B1' THEN '01B1011201' " & vbNewLine
        strSQL += "                                                             WHEN MID(`nf`.`ta`, 3, 2) = 'B2' THEN '01B2011201' " & vbNewLine
        strSQL += "                                                             WHEN MID(`nf`.`ta`, 3, 2) = 'B3' THEN '01B3301201' " & vbNewLine
        strSQL += "                                                             ELSE '0000000000' " & vbNewLine
        strSQL += "                                                        END) As `valor_fx1`, " & vbNewLine
        ' Bands 2 to 6 use fixed item codes whatever the class. Each valor_fxN is multiplied by
        ' the consumo_fat_fxN of the same N when vltt is computed.
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '01B1021102') AS `valor_fx2`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '01B1021103') AS `valor_fx3`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '01B1021104') AS `valor_fx4`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '01B1021105') AS `valor_fx5`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '01B1021106') AS `valor_fx6`, " & vbNewLine
        ' Consumption quantities for bands 1 to 6, each read from the invoice items by its own
        ' code.
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010090') AS `consumo_fat_fx1`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010091') AS `consumo_fat_fx2`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010092') AS `consumo_fat_fx3`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010093') AS `consumo_fat_fx4`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010094') AS `consumo_fat_fx5`, " & vbNewLine
        strSQL += "        `" & classPrincipal.strBD_FatWin & "`.`BUSCAVALORITEM`(`nf`.`itensserv`, '0302010095') AS `consumo_fat_fx6` " & vbNewLine

        ' Sorting by codigo_uc keeps rows of the same unit together in the grid and in the TOTAL
        ' count.
        strSQL += " FROM `drp_drc` " & vbNewLine
        strSQL += " LEFT JOIN `" & classPrincipal.strBD_FatWin & "`.`uc_faturamento` `uc_fatf` ON (`drp_drc`.`codigo_uc` = `uc_fatf`.`id_antigo` OR RIGHT(`drp_drc`.`codigo_uc`, 11) = CONCAT(`uc_fatf`.`zona`, `uc_fatf`.`livro`, `uc_fatf`.`conta`)) " & vbNewLine
        strSQL += " LEFT JOIN `" & classPrincipal.strBD_FatWin & "`.`nf` ON (`uc_fatf`.`id` = `nf`.`unid_id`) " & vbNewLine
        ' compMesAno is concatenated as a quoted literal, and the same YYYYMM value must match
        ' both drp_drc.ano_mes and nf.anomes_fat.
        strSQL += " WHERE `drp_drc`.`ano_mes` = '" & compMesAno & "' AND `nf`.`anomes_fat` = '" & compMesAno & "' AND `nf`.`flgmedfat` = 'N' " & vbNewLine

        strSQL += " ORDER BY `drp_drc`.`codigo_uc` "

        ' Totalizar EUSD e Ressarcir
        contadorEUSD = 0.0
        contadorRes = 0.0

        ' The counters above are reset before this query. If Consultar fails, the grid ends with
        ' only a TOTAL row of zeros.
        If classMySQL.Consultar(strSQL, rs1, True, True) Then
            If rs1.RecordCount > 0 Then
                ' valor_fx1 is converted explicitly because it is also written to the grid. CDbl
                ' throws on DBNull, and the exception reaches the message box in
                ' btAtualizar_Click.
                Dim valor_fx1 As Double

                ' For each row, vltt is the sum over the six bands of consumption times band
                ' value. For example, 100 kWh at 0.40 plus 50 kWh at 0.50 gives 40 + 25 = 65.
                ' Bands 5 and 6 count in vltt even though the grid only shows bands 1 to 4.
                While Not rs1.EOF
                    ' Definir fatores 1 e 2
                    valor_fx1 = CDbl(rs1("valor_fx1").Value)

                    ' Calculo do Valor Fatura ITEM 2
                    Dim vltt As Double = (((rs1("consumo_fat_fx1").Value * valor_fx1) + (rs1("consumo_fat_fx2").Value * rs1("valor_fx2").Value) + (rs1("consumo_fat_fx3").Value * rs1("valor_fx3").Value) + (rs1("consumo_fat_fx4").Value * rs1("valor_fx4").Value) + (rs1("consumo_fat_fx5").Value * rs1("valor_fx5").Value) + (rs1("consumo_fat_fx6").Value * rs1("valor_fx6").Value)))

                    ' VAR: Nr_Faixa_1: verificando se o indicador é abaixo da meta 
                    Dim ASDRP As Integer
                    ' The DRP factor is 0 at or below target and 3 above it. Because the factor is
                    ' 0 whenever the indicator does not exceed the target, CDRP is never negative.
                    If rs1("drp_indicador").Value <= Meta_DRP Then
                        ASDRP = 0
                    Else
                        ASDRP = 3
                    End If

                    ' Var: Nr_Faixa_2
                    Dim ASDRC As Integer
                    ' The DRC factor is 0 at or below target. Above target it is 7 for grupo "B"
                    ' and 5 for any other group, so CDRC is never negative either.
                    If rs1("drc_indicador").Value <= Meta_DRC Then
                        ASDRC = 0
                    Else
                        If rs1("grupo").Value = "B" Then
                            ASDRC = 7
                        Else
                            ASDRC = 5
                        End If
                    End If


                    ' CALCULO DRP = (( (DRP -  DRP Meta)/100 )*Nr_Faixa_1)
                    Dim CDRP As Double = ((rs1("drp_indicador").Value - Meta_DRP) / 100) * ASDRP

                    ' CALCULO DRC =  (( (DRC -  DRC Meta)/100)*Nr_Faixa_2)
                    Dim CDRC As Double = ((rs1("drc_indicador").Value - Meta_DRC) / 100) * ASDRC

                    ' Calcula SubTotal
                    Dim subtotal As Double = CDRP + CDRC

                    ' Calcula o valor a ressarcir
                    Dim ressarcir As Double = subtotal * vltt

                    ' Worked example: DRP 5.0 with target 3.0 gives (2/100)*3 = 0.06. DRC 4.0 with
                    ' target 1.0 in group B gives (3/100)*7 = 0.21. The subtotal is 0.27, and with
                    ' vltt 65 the refund is 17.55, which is counted once and added rounded. A row
                    ' with vltt 0 is not counted even when both indicators are above target.
                    If subtotal > 0 And ressarcir > 0 Then
                        contadorEUSD += 1
                        contadorRes += Math.Round(ressarcir, 2)
                    End If


                    ' Preencher o grid
                    dgvDRP_DRC.Rows.Add(rs1("codigo_uc").Value, _
                                        rs1("zona").Value, _
                                        rs1("livro").Value, _
                                        rs1("conta").Value, _
                                        rs1("codClas").Value, _
                                        rs1("grupo").Value, _
                                        rs1("nome").Value, _
                                        rs1("ta").Value, _
                                        rs1("consumo_fat_fx1").Value, _
                                        valor_fx1, _
                                        rs1("consumo_fat_fx2").Value, _
                                        rs1("valor_fx2").Value, _
                                        rs1("consumo_fat_fx3").Value, _
                                        rs1("valor_fx3").Value, _
                                        rs1("consumo_fat_fx4").Value, _
                                        rs1("valor_fx4").Value, _
                                        Format(vltt, "Standard"), _
                                        Format(rs1("drp_indicador").Value, "Standard"), _
                                        Format(rs1("drc_indicador").Value, "Standard"), _
                                        Format(Meta_DRP, "Standard"), _
                                        Format(Meta_DRC, "Standard"), _
                                        ASDRP, _
                                        ASDRC, _
                                        Format(CDRP, "Standard"), _
                                        Format(CDRC, "Standard"), _
                                        Format(subtotal, "Standard"), _
                                        Format(ressarcir, "Standard"), _
                                        rs1("unid_id").Value, _
                                        rs1("cons_id").Value)

                    ' contadorReg counts data rows only. The row just added fixes the column
                    ' positions other methods read by index: 0 UC code, 1-3 zona/livro/conta, 16
                    ' vltt, 21-22 factors, 25 subtotal, 26 ressarcir, 27 unid_id, 28 cons_id.
                    ' Columns formatted with "Standard" hold text in the current culture, e.g.
                    ' "1.234,56" where comma is the decimal mark.
                    contadorReg += 1

                    ' Avança para o próximo registro
                    rs1.MoveNext()
                End While
            End If
            ' Close is called only when Consultar succeeded.
            rs1.Close()
        End If

        ' Escrever Total
        dgvDRP_DRC.Rows.Add("", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "", _
                            "TOTAL", _
                            Format(contadorEUSD, "Standard"), _
                            Format(contadorRes, "Standard"), _
                            "", _
                            "")

        ' The TOTAL row above leaves column 0 empty; salvarDadosGrid and salvarFaturamentoConvenio
        ' skip it on exactly that test. Its count sits in column 25 and its amount in column 26,
        ' under subtotal and ressarcir. Column 6 (nome) is not in this list and keeps the default
        ' alignment.
        dgvDRP_DRC.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvDRP_DRC.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(25).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvDRP_DRC.Columns.Item(26).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


        ' Set on each fill so that whole rows are selected.
        dgvDRP_DRC.SelectionMode = DataGridViewSelectionMode.FullRowSelect

        ' The count excludes the TOTAL row.
        lblTotal.Text = "Total de Registros: " & contadorReg
    End Sub

    ''' <summary>
    ''' Reads only the first row of drp_drc_metas, which is the newest by data_cadastro. When the
    ''' table is empty or the query fails, the ByRef arguments keep what the caller passed (0.0 from
    ''' calcular). CDbl throws if either target is NULL.
    ''' </summary>
    Private Sub buscarMetas(ByRef valorMetaDRP As Double, ByRef valorMetaDRC As Double)
        ' Definir meta do mês
        Dim strSQL As String
        Dim rs As New ADODB.Recordset
        strSQL = "SELECT * FROM `drp_drc_metas` ORDER BY `data_cadastro` DESC "
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' Obter/transcrever para DOUBLE os valores
                valorMetaDRP = CDbl(rs.Fields("drp_meta").Value)
                valorMetaDRC = CDbl(rs.Fields("drc_meta").Value)
            End If

            ' Fechar RS
            rs.Close()
        End If
    End Sub

    ''' <summary>
    ''' Procedimento executado ao clicar em calcular DRP-DRC
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btAtualizar_Click(sender As System.Object, e As System.EventArgs) Handles btAtualizar.Click
        ' The wait form is shown modeless with this form as owner. This form is disabled so it
        ' can't be clicked again while calcular runs, and Finally restores both even when calcular
        ' throws.
        Dim frm As New Apoio.UI.frmAguarde
        frm.Show(Me)

        Me.Enabled = False

        ' btXml is enabled only when calcular returns normally and a competence is set. After
        ' calcular's early exit for an empty competence it stays disabled.
        Try
            ' Realizar cálculos
            Call calcular()

            ' Habilitar Botão XML
            btXml.Enabled = txtMesAno.Text.Length > 0
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Me.Enabled = True

            frm.Close()
        End Try
    End Sub

    Private Sub btFechar_Click(sender As System.Object, e As System.EventArgs) Handles btFechar.Click
        ' Close the form.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Serializes one TIQElement holding listaIndicadores to nomeArquivo. btXml_Click calls it for
    ''' S01 with per-unit DRP/DRC indicators, and gerarArquivoS02 calls it with the six totals.
    ''' FileMode.Create replaces any existing file of that name.
    ''' </summary>
    Public Sub GeraArquivoXMLDRP(listaIndicadores As List(Of indicador), _
                                 nomeArquivo As String, _
                                 tipoArquivo As String)

        Dim xmlElement As New TIQElement
        xmlElement.Tipo = "indicadores"

        ' "123" becomes "00123". PadLeft never truncates, so a code of five or more characters is
        ' kept as is.
        xmlElement.CodigoConcessionario = classPrincipal.GetConfig("aneel.codigo_distribuidora", "", "", "").PadLeft(5, "0"c)    'geração do campo com 5 digitos com zeros a esquerda
        xmlElement.Sigla = classPrincipal.GetConfig("aneel.sigla_distribuidora", "", "", "")
        ' With the invariant culture the "/" separators stay literal whatever the machine's date
        ' settings.
        xmlElement.DataGeracaoArquivo = DateTime.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        ' Any tipoArquivo other than "S01" yields "S02".
        If tipoArquivo = "S01" Then
            xmlElement.Sequencial = "S01"
        Else
            xmlElement.Sequencial = "S02"
        End If
        xmlElement.Indicadores = listaIndicadores
        ' An empty prefix mapped to an empty namespace stops XmlSerializer from adding its default
        ' xsi and xsd namespace declarations to the root element.
        Dim ns As New System.Xml.Serialization.XmlSerializerNamespaces
        ns.Add("", "")

        Dim xmlWriterSettings As New XmlWriterSettings
        xmlWriterSettings.Indent = True
        xmlWriterSettings.NewLineChars = Environment.NewLine
        xmlWriterSettings.Encoding = UTF8Encoding.UTF8
        Using fs As New FileStream(nomeArquivo, FileMode.Create)
            Using writer As XmlWriter = XmlWriter.Create(fs, xmlWriterSettings)
                ' The XML declaration is written by hand so it carries standalone="yes". It must
                ' be the first thing written, before Serialize.
                writer.WriteProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"" standalone=""yes""")
                Dim xmlSerial As XmlSerializer = New XmlSerializer(GetType(TIQElement))
                xmlSerial.Serialize(writer, xmlElement, ns)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Runs the whole export. It asks for a path, writes the S01 and S02 files, inserts credits,
    ''' then closes this competence and opens the next. Only units flagged sorteio_aneel reach S01,
    ''' while the S02 totals come from the counters of the full grid.
    ''' </summary>
    Private Sub btXml_Click(sender As System.Object, e As System.EventArgs) Handles btXml.Click

        Dim strSQL As String
        Dim rs1 As New ADODB.Recordset
        Dim compMesAno As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))
        ' Format with "00" keeps all four year digits, so the result has eight characters in
        ' ddMMyyyy order.
        Dim dataSistema As String = Format(Date.Now.Day, "00") & Format(Date.Now.Month, "00") & Format(Date.Now.Year, "00")
        Dim diretorio As String = ""
        'nome do arquivo
        Dim filtro As String = classPrincipal.GetConfig("aneel.codigo_distribuidora", "", "", "").PadLeft(5, "0"c)        'geração do campo com 5 digitos com zeros a esquerda
        ' For a code "123" the default S01 name is "APLTIQ00123INDICADORES_" followed by the
        ' ddMMyyyy text, then "_S01.xml".
        Dim fileName_s01 As String = "APLTIQ" & filtro & "INDICADORES" & "_" & dataSistema & "_S01" & ".xml"
        Dim fileName_s02 As String = "APLTIQ" & filtro & "INDICADORES" & "_" & dataSistema & "_S02" & ".xml"
        ' Salvar arquivo
        Try


            ' The dialog opens on the default S01 name. Cancelling shows a message and leaves. An
            ' exception from the dialog is shown and then falls through to the empty-path check
            ' below.
            Dim saveFileDialog1 As New SaveFileDialog

            saveFileDialog1.FileName = fileName_s01
            saveFileDialog1.Filter = "xml files (*.xml)|*.xml"
            saveFileDialog1.FilterIndex = 2
            saveFileDialog1.RestoreDirectory = True

            If saveFileDialog1.ShowDialog() = DialogResult.OK Then
                diretorio = saveFileDialog1.FileName
            Else
                MsgBox("Operação cancelada pelo usuário.", vbCritical + vbOKOnly, "MelreLia")
                Exit Sub
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Also reached after an exception in the dialog block, because diretorio is still empty
        ' there.
        If diretorio = "" Then
            MsgBox("Arquivo sem nome, Operação cancelada.", vbCritical + vbOKOnly, "MelreLia")
            Exit Sub
        End If

        ' When the chosen file name differs from the default one, both names are built by
        ' inserting a suffix before the last dot: "C:\envio\a.xml" gives
        ' "C:\envio\a_S01.xml" and "C:\envio\a_S02.xml".
        If fileName_s01 <> Path.GetFileName(diretorio) Then
            ' Quebra fileName
            Dim typeFile As String = diretorio

            ' Obter a posição do último ponto
            Dim ponto As String = InStrRev(typeFile, ".")

            ' Obter nome do arquivo
            Dim nomeArquivo As String = Mid(typeFile, 1, ponto - 1)

            ' Obter extensão do arquivo
            Dim extensaoArquivo As String = Mid(typeFile, ponto + 1)

            ' Redefinir nome 
            fileName_s01 = nomeArquivo + "_S01." + extensaoArquivo
            fileName_s02 = nomeArquivo + "_S02." + extensaoArquivo
        Else
            ' The chosen name equals the default: S01 is written to the picked path, and S02 keeps
            ' its default name in the same folder.
            fileName_s01 = diretorio
            fileName_s02 = Path.Combine(Path.GetDirectoryName(diretorio), fileName_s02)
        End If

        'carrega os valores da tabela
        strSQL = ""
        ' Selects the drp_drc rows of the competence whose unit in `uc` has sorteio_aneel set. The
        ' condition on uc filters out rows with no matching uc. When no rows match, an S01 file
        ' with no indicators is still written below.
        strSQL += " SELECT `drp_drc`.* " & vbNewLine
        strSQL += " FROM `drp_drc` " & vbNewLine
        strSQL += String.Format(" LEFT JOIN `{0}`.`uc_faturamento` `uc_fatf` ON (`drp_drc`.`codigo_uc` = `uc_fatf`.`id_antigo` OR RIGHT(`drp_drc`.`codigo_uc`, 11) = CONCAT(`uc_fatf`.`zona`, `uc_fatf`.`livro`, `uc_fatf`.`conta`)) ", classPrincipal.strBD_FatWin) & vbNewLine
        strSQL += " LEFT JOIN `uc` ON (`uc_fatf`.`id` = `uc`.`unid_id_fatwin`) " & vbNewLine
        strSQL += String.Format(" WHERE `drp_drc`.`ano_mes` = '{0}' ", compMesAno) & vbNewLine
        strSQL += "   AND `uc`.`sorteio_aneel` = True " & vbNewLine
        strSQL += " ORDER BY `drp_drc`.`codigo_uc` "

        ' If Consultar fails, no file is written, nothing is saved and no message is shown.
        If classMySQL.Consultar(strSQL, rs1, True, True) Then
            Dim listaIndicadores As New List(Of indicador)

            ' Each row adds two indicators, DRP then DRC, so N rows give 2N entries in that order.
            While Not rs1.EOF
                Dim t As New indicador
                Dim t2 As New indicador
                t.codigo_conjunto = " "
                ' A NULL unit code becomes 0. The indicator value is turned into text with commas
                ' replaced, e.g. "1,75" becomes "1.75". ano_mes "202403" gives periodo_competencia
                ' "03" and ano_competencia "2024".
                t.codigo_UC = IIf(IsDBNull(rs1!codigo_uc), 0, rs1!codigo_uc)
                t.sigla_indice = "DRP"
                t.valor_indicador = If(IsDBNull(rs1!drp_indicador.Value), 0, Replace(rs1!drp_indicador.Value, ",", "."))
                t.periodo_competencia = IIf(IsDBNull(rs1!ano_mes), 0, Mid(rs1!ano_mes, 5, 2))
                t.ano_competencia = IIf(IsDBNull(rs1!ano_mes), 0, Mid(rs1!ano_mes, 1, 4))
                t2.codigo_conjunto = " "
                t2.codigo_UC = IIf(IsDBNull(rs1!codigo_uc), 0, rs1!codigo_uc)
                t2.sigla_indice = "DRC"
                t2.valor_indicador = If(IsDBNull(rs1!drc_indicador.Value), 0, Replace(rs1!drc_indicador.Value, ",", "."))
                t2.periodo_competencia = IIf(IsDBNull(rs1!ano_mes), 0, Mid(rs1!ano_mes, 5, 2))
                t2.ano_competencia = IIf(IsDBNull(rs1!ano_mes), 0, Mid(rs1!ano_mes, 1, 4))
                listaIndicadores.Add(t)
                listaIndicadores.Add(t2)
                rs1.MoveNext()
            End While
            ' Closed before the files are written; everything after uses the list and the form's
            ' fields.
            rs1.Close()

            'salva o XML
            Call GeraArquivoXMLDRP(listaIndicadores, fileName_s01, "S01")

            'Chamada para rotina que gera o arquivo s02
            Call gerarArquivoS02(fileName_s02)

            ' Credits are inserted only after both files exist. If an insert fails the method
            ' stops here, so the files stay on disk and the competence is neither closed nor
            ' reopened.
            salvarFaturamentoConvenio()
            If Not convenioSalvo Then Exit Sub

            'FECHAR COMPETENCIA
            fecharCompetencia()

            'ABRIR NOVA COMPETENCIA
            abrirCompetencia()

            ' Both buttons are disabled once the next competence has been opened.
            ' fecharCompetencia reports its own failure but doesn't stop this method, so
            ' abrirCompetencia and the success message run either way.
            btXml.Enabled = False
            btAtualizar.Enabled = False

            MsgBox("Arquivo XML gerado com sucesso.", vbInformation + vbOKOnly, "MelreLia")
        End If

    End Sub

    ''' <summary>
    ''' Builds six indicators for the whole competence, all sharing one conjunto code and the
    ''' competence from txtMesAno. Only the first pair carries data: QTUCTRPA from contadorEUSD and
    ''' PGUCTRPA from contadorRes. The other four are always 0. The conjunto code comes from a
    ''' single conjunto row (LIMIT 1, no ORDER BY) and stays 0 when the query fails.
    ''' </summary>
    Private Sub gerarArquivoS02(ByVal nomeArquivo As String)

        Dim codigo_conjunto As Integer = 0
        Dim strSQL As String
        Dim rs As New ADODB.Recordset
        strSQL = "Select `codigo` FROM `conjunto` limit 1 "
        If classMySQL.Consultar(strSQL, rs, True, True) Then
            codigo_conjunto = IIf(IsDBNull(rs!codigo), 0, rs!codigo)
            rs.Close()
        End If
        ' This rounds the field itself. The Replace below turns a culture comma into a dot: 1234.5
        ' under a comma-decimal culture converts to "1234,5" and becomes "1234.5", and the
        ' conversion adds no group separators.
        contadorRes = Math.Round(contadorRes, 2)

        Dim listaIndicadores As New List(Of indicador)
        Dim t As New indicador
        Dim t2 As New indicador
        Dim t3 As New indicador
        Dim t4 As New indicador
        Dim t5 As New indicador
        Dim t6 As New indicador

        t.codigo_conjunto = codigo_conjunto
        t.codigo_UC = ""
        t.sigla_indice = "QTUCTRPA"
        t.valor_indicador = contadorEUSD
        ' The month is characters 1-2 and the year characters 3-6 of the MMYYYY text, the same
        ' slicing used everywhere in the form.
        t.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t.ano_competencia = Mid(txtMesAno.Text, 3, 4)

        t2.codigo_conjunto = codigo_conjunto
        t2.codigo_UC = ""
        t2.sigla_indice = "PGUCTRPA"
        t2.valor_indicador = Replace(contadorRes, ",", ".")
        t2.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t2.ano_competencia = Mid(txtMesAno.Text, 3, 4)


        t3.codigo_conjunto = codigo_conjunto
        t3.codigo_UC = ""
        t3.sigla_indice = "QTUCTRPE"
        t3.valor_indicador = 0
        t3.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t3.ano_competencia = Mid(txtMesAno.Text, 3, 4)

        t4.codigo_conjunto = codigo_conjunto
        t4.codigo_UC = ""
        t4.sigla_indice = "PGUCTRPE"
        t4.valor_indicador = 0
        t4.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t4.ano_competencia = Mid(txtMesAno.Text, 3, 4)

        t5.codigo_conjunto = codigo_conjunto
        t5.codigo_UC = ""
        t5.sigla_indice = "QTUCTRPP"
        t5.valor_indicador = 0
        t5.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t5.ano_competencia = Mid(txtMesAno.Text, 3, 4)

        t6.codigo_conjunto = codigo_conjunto
        t6.codigo_UC = ""
        t6.sigla_indice = "PGUCTRPP"
        t6.valor_indicador = 0
        t6.periodo_competencia = Mid(txtMesAno.Text, 1, 2)
        t6.ano_competencia = Mid(txtMesAno.Text, 3, 4)

        listaIndicadores.Add(t)
        listaIndicadores.Add(t2)
        listaIndicadores.Add(t3)
        listaIndicadores.Add(t4)
        listaIndicadores.Add(t5)
        listaIndicadores.Add(t6)


        Call GeraArquivoXMLDRP(listaIndicadores, nomeArquivo, "S02")

    End Sub


    ''' <summary>
    ''' Traz a competencia aberta
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub carregarCompetencia()

        ' Loads the first open competence (fechado 0 or NULL) into txtMesAno as mes & ano. For
        ' example, mes "03" and ano "2024" give "032024", the MMYYYY form every other method
        ' slices.
        Try
            Dim strSQL As String = String.Empty
            Dim rs As New ADODB.Recordset
            Dim mes As String = String.Empty
            Dim ano As String = String.Empty

            ' Reset so that only FrmInicioCompetencia setting it during the dialog triggers the
            ' reload below.
            competenciaOK = False
            strSQL = "Select * from fechamento_competencia where ifnull(fechado,0)=0 "

            If classMySQL.Consultar(strSQL, rs, True, True) Then
                ' The failed-query, no-rows and EOF branches all behave the same way: they ask
                ' whether to open a competence. No returns with txtMesAno unchanged. Yes shows
                ' FrmInicioCompetencia modally, and if that sets competenciaOK the method calls
                ' itself to read the new open row.
                If rs.RecordCount > 0 Then
                    If Not rs.EOF Then
                        mes = IIf(IsDBNull(rs.Fields("mes").Value), "", rs.Fields("mes").Value)
                        ano = IIf(IsDBNull(rs.Fields("ano").Value), "", rs.Fields("ano").Value)
                        ' If several competences are open, the first row returned is used.
                        txtMesAno.Text = mes & ano
                    Else

                        If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                            Try
                                If Not rs Is Nothing Then
                                    rs.Close()
                                End If
                            Catch ex As Exception
                            Finally

                            End Try
                            Exit Sub
                        Else
                            FrmInicioCompetencia.ShowDialog()
                            If competenciaOK Then
                                Try
                                    If Not rs Is Nothing Then
                                        rs.Close()
                                    End If
                                Catch ex As Exception
                                Finally

                                End Try

                                ' The recursion repeats the question for as long as no open row is
                                ' found and the dialog keeps setting competenciaOK.
                                Call carregarCompetencia()
                            End If


                        End If
                    End If
                Else

                    If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                        Try
                            If Not rs Is Nothing Then
                                rs.Close()
                            End If
                        Catch ex As Exception
                        Finally

                        End Try
                        Exit Sub
                    Else
                        FrmInicioCompetencia.ShowDialog()
                        If competenciaOK Then
                            Try
                                If Not rs Is Nothing Then
                                    rs.Close()
                                End If
                            Catch ex As Exception
                            Finally

                            End Try

                            Call carregarCompetencia()
                        End If


                    End If
                End If
            Else

                If MsgBox("Não foi localizado nenhuma competência em aberto, deseja abrir uma competência? ", vbQuestion + vbYesNo, "Excluir") = vbNo Then
                    Try
                        If Not rs Is Nothing Then
                            rs.Close()
                        End If
                    Catch ex As Exception
                    Finally

                    End Try
                    Exit Sub
                Else
                    FrmInicioCompetencia.ShowDialog()
                    If competenciaOK Then
                        Try
                            If Not rs Is Nothing Then
                                rs.Close()
                            End If
                        Catch ex As Exception
                        Finally

                        End Try

                        Call carregarCompetencia()
                    End If


                End If
            End If
            ' This final Close also runs after a recursive reload, when rs may already be closed.
            ' The empty Catch absorbs any error from Close.
            Try
                If Not rs Is Nothing Then
                    rs.Close()
                End If
            Catch ex As Exception
            Finally

            End Try
        Catch ex As Exception
            ' Any other error is shown, and txtMesAno keeps whatever it held before.
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub


    ''' <summary>
    ''' Fechar a competência
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub fecharCompetencia()
        ' Marks the fechamento_competencia row for this YYYYMM as closed, with today's date in
        ' yyyy-MM-dd. On failure it only shows a message; the caller isn't told.
        Try

            ' "032024" gives 202403, compared unquoted against ano_mes.
            Dim anoMes As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))
            Dim sql As String = String.Empty

            sql = "Update fechamento_competencia Set "
            sql += "fechado = 1, "
            sql += "fechamento = '" & Format(DateTime.Now, "yyyy-MM-dd") & "' "
            sql += "Where ano_mes = " & anoMes
            If Not classMySQL.Executar(sql, True, True, 0) Then
                MsgBox("Problemas ao fechar a competência.", vbOKOnly + vbExclamation, "MelreLia")
                Exit Sub
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, "Erro", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub


    ''' <summary>
    ''' Inserts the month after the competence as a new open row. For example, "122024" gives
    ''' "2024-12-01", which plus one month gives month "01" and year 2025, so ano_mes is "202501".
    ''' mes is stored quoted with two digits and ano unquoted. The Executar result is not checked.
    ''' </summary>
    Private Sub abrirCompetencia()
        Dim ano As String = Mid(txtMesAno.Text, 3, 4)
        Dim mes As String = Mid(txtMesAno.Text, 1, 2)
        Dim dataDeAbertura As String = ano & "-" & mes & "-01"
        Dim proximoMes As Date = CDate(dataDeAbertura).AddMonths(1)

        Dim proxMes As String = Format(Month(proximoMes), "00")
        Dim proxAno As Integer = Year(proximoMes)
        Dim anoMes As String = CStr(proxAno) & proxMes

        Dim ssd As String = "Insert Into fechamento_competencia (fechado, ano_mes, mes, ano, abertura) Values (0," & anoMes & ",'" & proxMes & "'," & proxAno & ",'" & Format(DateTime.Now, "yyyy-MM-dd") & "') "
        classMySQL.Executar(ssd, True, True, 0)
    End Sub


    ''' <summary>
    ''' Inserts one convenios row for each grid data row whose ressarcir (column 26) is above 0.
    ''' Every row gets the fixed convenio account, status NOVO, a validity window two months after
    ''' the competence, and a reference text for the competence month. convenioSalvo starts True and
    ''' turns False only on a failed insert.
    ''' </summary>
    Private Sub salvarFaturamentoConvenio()
        Dim contaConvenio As String = "9070000040"
        convenioSalvo = True

        Dim status As String = "NOVO"


        ' Here mes holds characters 3-6 (the year) and ano characters 1-2 (the month), so
        ' DaysInMonth gets year then month. For example, "032024" gives mes "2024", ano "03" and
        ' 31 days.
        Dim mes As String = Mid(txtMesAno.Text, 3, 4)
        Dim ano As String = Mid(txtMesAno.Text, 1, 2)

        Dim dias = Date.DaysInMonth(mes, ano)
        ' Montar registros do gride
        Dim zona As String
        Dim livro As String
        Dim conta As String
        Dim consid As String
        Dim unidid As String
        Dim valor As String
        Dim strSQL As String

        ' Continuing the example, dtInicial is "2024-03-01" and dtFinal "2024-03-31".
        Dim dtInicial As String = mes & "-" & ano & "-01"
        Dim dtFinal As String = mes & "-" & ano & "-" & CStr(dias)

        Dim dataInicio As Date = CDate(dtInicial)
        Dim dataFim As Date = CDate(dtFinal)

        ' Both ends move two months ahead. AddMonths keeps the day when it can, so the last day is
        ' recomputed from the new month. "062024" gives 30 June plus two months, which is 30
        ' August; August has 31 days, so dtFinal becomes "2024-08-31".
        dataInicio = dataInicio.AddMonths(2)
        dataFim = dataFim.AddMonths(2)

        ' For "122024", 31 December plus two months is clamped to 28 February, and dias1 is 28, so
        ' dtFinal is "2025-02-28".
        Dim dias1 = Date.DaysInMonth(dataInicio.Year, dataInicio.Month)

        dtInicial = CStr(dataInicio.Year) & "-" & Format(dataInicio.Month, "00") & "-01"
        dtFinal = CStr(dataFim.Year) & "-" & Format(dataFim.Month, "00") & "-" & CStr(dias1)

        ' Montar a referência de meses
        Dim mesExtenso As String = ""
        ' ano holds the two-digit month, so ref names the competence month, not the shifted one:
        ' "032024" gives "Ref. Mar. 2024".
        Call buscarMes(ano, mesExtenso)

        ' Montar referência
        Dim ref As String = "Ref. " & mesExtenso & ". " & mes


        ' Rows with an empty column 0, such as the TOTAL row, are skipped. CDbl parses the column
        ' 26 text in the current culture, matching how Format wrote it.
        For Each row As DataGridViewRow In dgvDRP_DRC.Rows

            ' Obter os itens do gride
            If row.Cells(0).Value.ToString <> "" Then
                ' Export value
                If CDbl(row.Cells(26).Value.ToString) > 0 Then
                    zona = row.Cells(1).Value.ToString
                    livro = row.Cells(2).Value.ToString
                    conta = row.Cells(3).Value.ToString
                    ' cons_id comes from column 28 and unid_id from column 27, the order calcular
                    ' and buscarCompetenciaSalva add them in.
                    consid = row.Cells(28).Value.ToString
                    unidid = row.Cells(27).Value.ToString
                    valor = row.Cells(26).Value.ToString

                    ' Inserir novo registro 

                    strSQL = "insert into `" & classPrincipal.strBD_FatWin & "`.`convenios` set "
                    strSQL += "zona=" & valorSQL(zona) & ", "
                    strSQL += "livro=" & valorSQL(livro) & ", "
                    strSQL += "conta=" & valorSQL(conta) & ", "
                    strSQL += "cons_id=" & valorSQL(consid) & ", "
                    strSQL += "unid_id=" & valorSQL(unidid) & ", "
                    strSQL += "convenio=" & contaConvenio & ", "
                    ' The amount text "1.234,56" becomes "1234,56", then "1234.56", before it is
                    ' quoted. The convenio account goes in unquoted as a number.
                    strSQL += "valor=" & valorSQL(Replace(Replace(valor, ".", ""), ",", ".")) & ", "
                    strSQL += "dt_ini='" & dtInicial & "', "
                    strSQL += "dt_fim='" & dtFinal & "', "
                    strSQL += "ref='" & ref & "', "
                    strSQL += "sit='" & status & "' "

                    ' The first failed insert stops the loop. Rows inserted earlier in this loop
                    ' are not removed by this method, and convenioSalvo False makes btXml_Click
                    ' stop before closing the competence.
                    If Not classMySQL.Executar(strSQL, True, True, 0) Then
                        MsgBox("Problemas ao salvar os registros na tabela convênio.", vbOKOnly + vbExclamation, "Processo cancelado")
                        convenioSalvo = False
                        Exit Sub
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Maps a two-digit month string to its three-letter Portuguese abbreviation. Anything other
    ''' than "01" to "11", including "12" and unpadded input such as "3", gives "Dez".
    ''' </summary>
    Private Sub buscarMes(dataMes As String, ByRef descricaoMes As String)
        If dataMes = "01" Then
            descricaoMes = "Jan"
        ElseIf dataMes = "02" Then
            descricaoMes = "Fev"
        ElseIf dataMes = "03" Then
            descricaoMes = "Mar"
        ElseIf dataMes = "04" Then
            descricaoMes = "Abr"
        ElseIf dataMes = "05" Then
            descricaoMes = "Mai"
        ElseIf dataMes = "06" Then
            descricaoMes = "Jun"
        ElseIf dataMes = "07" Then
            descricaoMes = "Jul"
        ElseIf dataMes = "08" Then
            descricaoMes = "Ago"
        ElseIf dataMes = "09" Then
            descricaoMes = "Set"
        ElseIf dataMes = "10" Then
            descricaoMes = "Out"
        ElseIf dataMes = "11" Then
            descricaoMes = "Nov"
        Else
            descricaoMes = "Dez"
        End If
    End Sub


    Private Sub btImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btImprimir.Click
        Call imprimirDRP_DRC()

    End Sub

    ''' <summary>
    ''' Saves the grid to drp_drc_impressao first, then reports from that table, so the report shows
    ''' what the grid holds now. The report file is read from the rel folder under the application
    ''' directory and bound directly to the ADODB recordset, with the header subreport and pMesAno
    ''' set before display.
    ''' </summary>
    Private Sub imprimirDRP_DRC()
        Dim rptDoc As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência para realizar os calculos.", vbCritical + vbOKOnly, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If
        Dim frm As New Apoio.UI.frmAguarde("Aguarde a impressão")
        frm.Show(Me)


        Dim strSQL As String = ""
        Dim rs As New ADODB.Recordset
        Dim arquivoRelatorio As String

        ' "032024" gives "03/2024" for the pMesAno parameter.
        Dim mesAno As String = Mid(txtMesAno.Text, 1, 2) & "/" & Mid(txtMesAno.Text, 3, 4)

        Dim compMesAno As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))

        ' The stored rows are replaced even when the report file turns out to be missing.
        salvarDadosGrid()


        strSQL = "SELECT * FROM `drp_drc_impressao` where `ano_mes` = " & compMesAno & " ORDER BY `uc` "

        arquivoRelatorio = "\rel\relatorioDRP_DRC.rpt"

        If classMySQL.Consultar(strSQL, rs, True, True) Then
            If rs.RecordCount > 0 Then
                ' The report form is shown modeless, owned by this form.
                If IO.File.Exists(My.Application.Info.DirectoryPath & arquivoRelatorio) Then
                    rptDoc.Load(My.Application.Info.DirectoryPath & arquivoRelatorio)
                    rptDoc.SetDataSource(rs)

                    ' Setar Parametros ao Subrelatório
                    rptDoc.Subreports("relatorioCabecalhoPadrao.rpt").SetDataSource(classPrincipal.GetCabecalhoRelatorio("Título", "Sub-Título", ""))

                    ' Passar parametros
                    rptDoc.SetParameterValue("pMesAno", mesAno)

                    ' Exibir  
                    Dim frmr As New Apoio.UI.frmRelatorio
                    frmr.cryRpt = rptDoc
                    frmr.Show(Me)

                Else
                    MsgBox("Relatório não encontrado.", vbCritical + vbOKOnly, "MelreLia.Net")
                End If
            Else
                MsgBox("Não existe informações para geração do relatório.", vbCritical + vbOKOnly, "MelreLia.Net")
            End If
        Else
            MsgBox("Não existe informações para geração do relatório.", vbCritical + vbOKOnly, "MelreLia.Net")
        End If


        ' The wait form is closed on every path that reaches here. The early return for an empty
        ' competence happens before it is shown.
        rs = Nothing

        frm.Close()
        frm = Nothing
    End Sub

    ''' <summary>
    ''' Deletes all stored rows of the competence, then inserts one row per grid data row. Columns
    ''' holding Format text are turned back to dot-decimal: "1.234,56" becomes "1234.56". kWh
    ''' columns 8, 10, 12 and 14 and factor columns 21-22 are stored as their plain text.
    ''' </summary>
    Private Sub salvarDadosGrid()
        ' Definir Competencia
        Dim compMesAno As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))
        Dim strSQL As String

        ' Limpar 
        strSQL = "delete from drp_drc_impressao where ano_mes =" & compMesAno
        ' The delete result is not checked. If an insert below fails, a message is shown and the
        ' loop stops, leaving only the rows inserted so far for the competence.
        classMySQL.Executar(strSQL, True, True, 0)

        For Each row As DataGridViewRow In dgvDRP_DRC.Rows
            ' Obter os itens do gride
            If row.Cells(0).Value.ToString <> "" Then
                ' Montar SQL
                strSQL = "INSERT INTO `drp_drc_impressao` SET "
                strSQL = strSQL + "`ano_mes`=" & compMesAno & ", "
                strSQL = strSQL + "`uc`=" & valorSQL(row.Cells(0).Value.ToString) & ", "
                strSQL = strSQL + "`zona`=" & valorSQL(row.Cells(1).Value.ToString) & ", "
                strSQL = strSQL + "`livro`=" & valorSQL(row.Cells(2).Value.ToString) & ", "
                strSQL = strSQL + "`conta`=" & valorSQL(row.Cells(3).Value.ToString) & ", "
                strSQL = strSQL + "`classe`=" & valorSQL(row.Cells(4).Value.ToString) & ", "
                strSQL = strSQL + "`grupo`=" & valorSQL(row.Cells(5).Value.ToString) & ", "
                strSQL = strSQL + "`nome`=" & valorSQL(row.Cells(6).Value.ToString) & ", "
                strSQL = strSQL + "`tar`=" & valorSQL(row.Cells(7).Value.ToString) & ", "
                strSQL = strSQL + "`kwh`=" & valorSQL(row.Cells(8).Value.ToString) & ", "
                ' Column 9 holds the raw Double, so ToString under a comma-decimal culture gives
                ' e.g. "0,45", which becomes "0.45".
                strSQL = strSQL + "`tusd`=" & valorSQL(Replace(Replace(row.Cells(9).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`kwh2`=" & valorSQL(row.Cells(10).Value.ToString) & ", "
                strSQL = strSQL + "`tusd2`=" & valorSQL(Replace(Replace(row.Cells(11).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`kwh3`=" & valorSQL(row.Cells(12).Value.ToString) & ", "
                strSQL = strSQL + "`tusd3`=" & valorSQL(Replace(Replace(row.Cells(13).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`kwh4`=" & valorSQL(row.Cells(14).Value.ToString) & ", "
                strSQL = strSQL + "`tusd4`=" & valorSQL(Replace(Replace(row.Cells(15).Value.ToString, ".", ""), ",", ".")) & ", "

                strSQL = strSQL + "`eusd`=" & valorSQL(Replace(Replace(row.Cells(16).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`drp`=" & valorSQL(Replace(Replace(row.Cells(17).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`drc`=" & valorSQL(Replace(Replace(row.Cells(18).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`meta_drp`=" & valorSQL(Replace(Replace(row.Cells(19).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`meta_drc`=" & valorSQL(Replace(Replace(row.Cells(20).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`k1`=" & valorSQL(row.Cells(21).Value.ToString) & ", "
                strSQL = strSQL + "`k2`=" & valorSQL(row.Cells(22).Value.ToString) & ", "
                strSQL = strSQL + "`comp_drp`=" & valorSQL(Replace(Replace(row.Cells(23).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`comp_drc`=" & valorSQL(Replace(Replace(row.Cells(24).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`sub_total`=" & valorSQL(Replace(Replace(row.Cells(25).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`ressarcir`=" & valorSQL(Replace(Replace(row.Cells(26).Value.ToString, ".", ""), ",", ".")) & ", "
                strSQL = strSQL + "`unid_id`=" & valorSQL(row.Cells(27).Value.ToString) & ", "
                strSQL = strSQL + "`cons_id`=" & valorSQL(row.Cells(28).Value.ToString) & " "

                ' buscarCompetenciaSalva later rebuilds the grid from these columns, so their
                ' names must match the ones it reads.
                If Not classMySQL.Executar(strSQL, True, True, 0) Then
                    MsgBox("Problemas ao gravar as informações dos calculos DRP-DRC.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "MelreLia")
                    Exit Sub
                End If
            End If
        Next


    End Sub

    ''' <summary>
    ''' Doubles backslashes and single quotes, then wraps the text in single quotes. For example,
    ''' d'agua becomes 'd''agua' and a\b becomes 'a\\b'.
    ''' </summary>
    Private Function valorSQL(ByVal valor As String) As String
        Return "'" & valor.Replace("\", "\\").Replace("'", "''") & "'"
    End Function

    ''' <summary>
    ''' Rebuilds the grid from drp_drc_impressao with the same 29-column layout as calcular, so
    ''' export and printing work the same on reloaded rows. The counters are recomputed from the
    ''' stored sub_total and ressarcir with the same rule as calcular.
    ''' </summary>
    Private Sub buscarCompetenciaSalva()
        Dim strSQL As String

        ' Recordset
        Dim rs1 As New ADODB.Recordset
        Dim contadorReg As Integer = 0

        ' On load this message appears when carregarCompetencia left no competence.
        If txtMesAno.Text.Length <= 0 Then
            MsgBox("Deve selecionar uma competência para realizar os calculos.", vbCritical + vbOKOnly, "MelreLia")
            txtMesAno.Focus()
            Exit Sub
        End If

        ' Definir competência
        Dim compMesAno As Integer = CInt(Mid(txtMesAno.Text, 3, 4) & Mid(txtMesAno.Text, 1, 2))

        ' Limpar grid
        dgvDRP_DRC.Rows.Clear()

        ' Reset here so the S02 totals reflect only the rows loaded below.
        contadorEUSD = 0.0
        contadorRes = 0.0
        ' There is no ORDER BY, so rows come back in whatever order the server returns.
        strSQL = "SELECT * FROM `drp_drc_impressao` WHERE `ano_mes` = " & compMesAno
        If classMySQL.Consultar(strSQL, rs1, True, True) Then
            If rs1.RecordCount > 0 Then

                While Not rs1.EOF

                    ' Preencher o grid
                    dgvDRP_DRC.Rows.Add(rs1("uc").Value, _
                                        rs1("zona").Value, _
                                        rs1("livro").Value, _
                                        rs1("conta").Value, _
                                        rs1("classe").Value, _
                                        rs1("grupo").Value, _
                                        rs1("nome").Value, _
                                        rs1("tar").Value, _
                                        rs1("kwh").Value, _
                                        rs1("tusd").Value, _
                                        rs1("kwh2").Value, _
                                        rs1("tusd2").Value, _
                                        rs1("kwh3").Value, _
                                        rs1("tusd3").Value, _
                                        rs1("kwh4").Value, _
                                        rs1("tusd4").Value, _
                                        Format(rs1("eusd").Value, "Standard"), _
                                        Format(rs1("drp").Value, "Standard"), _
                                        Format(rs1("drc").Value, "Standard"), _
                                        Format(rs1("meta_drp").Value, "Standard"), _
                                        Format(rs1("meta_drc").Value, "Standard"), _
                                        rs1("k1").Value, _
                                        rs1("k2").Value, _
                                        Format(rs1("comp_drp").Value, "Standard"), _
                                        Format(rs1("comp_drc").Value, "Standard"), _
                                        Format(rs1("sub_total").Value, "Standard"), _
                                        Format(rs1("ressarcir").Value, "Standard"), _
                                        rs1("unid_id").Value, _
                                        rs1("cons_id").Value)


                    ' Totalizar 
                    If rs1("sub_total").Value > 0 And rs1("ressarcir").Value > 0 Then
                        ' Same rule as calcular: count the row, and add its refund rounded to two
                        ' decimals.
                        contadorEUSD += 1
                        contadorRes += Math.Round(rs1("ressarcir").Value, 2)
                    End If

                    contadorReg += 1

                    ' Avança para o próximo registro
                    rs1.MoveNext()
                End While

                ' Preencher o grid
                dgvDRP_DRC.Rows.Add("", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "", _
                                    "TOTAL", _
                                    Format(contadorEUSD, "Standard"), _
                                    Format(contadorRes, "Standard"), _
                                    "", _
                                    "")


                ' Unlike calcular, the TOTAL row and this styling are added only when stored rows
                ' exist. With none, the grid stays empty and btXml keeps its current state.
                dgvDRP_DRC.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                dgvDRP_DRC.Columns.Item(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(13).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(15).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(16).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(17).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(18).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(19).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(20).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(21).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(22).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(23).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(24).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(25).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvDRP_DRC.Columns.Item(26).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight


                dgvDRP_DRC.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                ' contadorReg excludes the TOTAL row.
                lblTotal.Text = "Total de Registros: " & contadorReg

                'Exibir o botão de xml
                btXml.Enabled = True

            End If
            ' Close runs only when Consultar succeeded.
            rs1.Close()
        End If

    End Sub
End Class
