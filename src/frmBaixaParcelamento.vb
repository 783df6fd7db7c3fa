' Shows one installment plan and the list of its installments, and lets the user settle ("baixar")
' or reverse ("estornar") single installments. The constructor stores the protocol, sub-protocol
' and plan id, and Load calls LocalizaOs, which fills the header boxes and then CarregaParcelas,
' which reloads the grid and re-adds the two image action columns through Alinhamento_Colunas. A
' timer then calls PintaPrazos, which puts status and due-date icons into the S and V columns,
' using the same image-list indexes that pnlLegendas_Paint explains. Clicks on the action columns
' either open frmBaixa_Parcela or run the reversal checks, EstornarParcela and a reload. The owner
' form is disabled on Load and enabled again on close, when it is also asked to refresh.
Imports ADODB
Imports Modulos

Public Class frmBaixaParcelamento
    ''' <summary>
    ''' Plan keys passed in by the caller; the three ids go into every WHERE clause below.
    ''' </summary>
    Private _protocolo As String = ""
    Private _protocolo_sub As String = ""
    Private _id_parcela As String = ""
    Private _tabela_parcelamento As String = ""
    ''' <summary>
    ''' Set by LocalizaOs from the plan id and then used as table names by CarregaParcelas and
    ''' EstornarParcela, so LocalizaOs must run first.
    ''' </summary>
    Private _tabela_parcelamento_det As String = ""
    ''' <summary>
    ''' Name of a method on the owner form that FormClosing invokes through CallByName, so the owner
    ''' can refresh its own list; empty means no call.
    ''' </summary>
    Private istr_Metodo_Pesquisa As String = ""

    ''' <summary>
    ''' Built once in the constructor, and added to the grid again after every reload, because
    ''' CarregaParcelas clears all grid columns before it fills the grid.
    ''' </summary>
    Dim column_Image_Baixa As New DataGridViewImageColumn
    Dim column_Image_Estorno As New DataGridViewImageColumn
    Public Sub New(ByVal pProtocolo As String, ByVal pSubProtocolo As String, ByVal pIdParcela As String, Optional ByVal pPesquisar As String = "")
        Me.InitializeComponent()
        _protocolo = pProtocolo
        _protocolo_sub = pSubProtocolo
        _id_parcela = pIdParcela
        istr_Metodo_Pesquisa = pPesquisar

        With column_Image_Baixa
            .HeaderText = ""
            .Name = "cBaixar"
            .Image = My.Resources.down_mini
        End With

        With column_Image_Estorno
            .HeaderText = ""
            .Name = "cEstornar"
            .Image = My.Resources.estorno_mini
        End With
    End Sub

    ''' <summary>
    ''' Turns each backslash into two and each single quote into two, for values placed between
    ''' single quotes in the SQL text; for example a'b\c becomes a''b\\c, and Nothing becomes an
    ''' empty string.
    ''' </summary>
    Private Function EscaparSql(ByVal pValor As String) As String
        If pValor Is Nothing Then Return ""
        Return pValor.Replace("\", "\\").Replace("'", "''")
    End Function

    Private Sub frmBaixaParcelamento_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Load disabled the owner, so it is re-enabled here before the optional refresh call and
        ' before it is brought back to the front.
        If Not Owner Is Nothing Then
            Owner.Enabled = True
            If istr_Metodo_Pesquisa <> "" Then
                ' Late-bound call: if the owner has no public method with this name, the call
                ' throws while the form is closing.
                CallByName(Owner, istr_Metodo_Pesquisa, CallType.Method)
            End If
            Owner.BringToFront()
        End If

        Dispose()
    End Sub

    ''' <summary>A janela ativa do programa (a da user32 não existe fora do Windows).</summary>
    Private Function GetActiveWindow() As IntPtr
        Return If(Form.ActiveForm Is Nothing, IntPtr.Zero, Form.ActiveForm.Handle)
    End Function
    Private Sub frmBaixaParcelamento_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The owner stays disabled while this form is open, which makes the form behave like a
        ' modal dialog even though it is not shown with ShowDialog.
        If Not Owner Is Nothing Then
            Me.Icon = Owner.Icon
            Owner.Enabled = False
        End If
        LocalizaOs()
    End Sub

    ''' <summary>
    ''' Reads the plan header with its service order and fills the read-only boxes; the installment
    ''' grid is only loaded once the plan id box has been filled.
    ''' </summary>
    Private Sub LocalizaOs()
        Dim lstrSql As String = ""
        Dim lrst_Lista As New Recordset

        ' A plan id containing "SA-" selects the tables of the old system; for example "SA-15"
        ' reads sistema_antigo_parcelamento and sistema_antigo_parcelamento_det, and any other id
        ' reads os_parcela and os_parcela_det.
        _tabela_parcelamento = If(_id_parcela.Contains("SA-"), "sistema_antigo_parcelamento", "os_parcela")
        _tabela_parcelamento_det = If(_id_parcela.Contains("SA-"), "sistema_antigo_parcelamento_det", "os_parcela_det")

        Try
            lstrSql &= " SELECT `parcelamento_fatd`.`id`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`protocolo`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`sub_protocolo`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`id_uc`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`zlc`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`nome`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`valor_total_divida`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`valor_parcelado`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`valor_entrada`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`quantidade_parcelas`" & vbNewLine
            lstrSql &= "      , `parcelamento_fatd`.`tipo_parcela`" & vbNewLine
            lstrSql &= "      , `os`.`data` `os_data_solicitacao`" & vbNewLine
            lstrSql &= "      , `os`.`data_conclusao` `os_data_conclusao`" & vbNewLine
            lstrSql &= "      , `os`.`solicitante` `os_solicitante`" & vbNewLine
            lstrSql &= "      , `os`.`status` `os_status`" & vbNewLine
            lstrSql &= "      , `os`.`status_sub` `os_status_sub`" & vbNewLine
            lstrSql &= " FROM `" & _tabela_parcelamento & "` AS `parcelamento_fatd`" & vbNewLine
            ' LEFT JOIN, so a plan with no matching service order of that classification still
            ' loads, with the os_ fields null and shown through the defaults below.
            lstrSql &= " LEFT JOIN `os` ON `os`.`id` = `parcelamento_fatd`.`protocolo` AND `os`.`id_sub` = `parcelamento_fatd`.`sub_protocolo` AND `os`.`id_class_comercial` = '30.12.09'" & vbNewLine
            lstrSql &= " WHERE `parcelamento_fatd`.`protocolo` = '" & EscaparSql(_protocolo) & "'" & vbNewLine
            lstrSql &= "   AND `parcelamento_fatd`.`sub_protocolo` = '" & EscaparSql(_protocolo_sub) & "'" & vbNewLine
            lstrSql &= "   AND `parcelamento_fatd`.`id` = '" & EscaparSql(_id_parcela) & "'"

            If classMySQL.Consultar(lstrSql, lrst_Lista, True, True) Then
                With lrst_Lista
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        If .RecordCount > 0 Then
                            ' Each IIf turns a database null into a default value, either 0, an
                            ' empty text or a floor date, so that no box ever receives DBNull.
                            txt_OS_Protocolo.Text = IIf(IsDBNull(.Fields("protocolo").Value), 0, .Fields("protocolo").Value)
                            txt_OS_Sub_Protocolo.Text = IIf(IsDBNull(.Fields("sub_protocolo").Value), 0, .Fields("sub_protocolo").Value)
                            txt_OS_Data_Solicitacao.Text = Format(IIf(IsDBNull(.Fields("os_data_solicitacao").Value), "1900-01-01", .Fields("os_data_solicitacao").Value), "dd/MM/yyy HH:mm:ss")
                            txt_OS_Data_Conclusao.Text = Format(IIf(IsDBNull(.Fields("os_data_conclusao").Value), "1900-01-01", .Fields("os_data_conclusao").Value), "dd/MM/yyy HH:mm:ss")
                            txt_OS_Status.Text = IIf(IsDBNull(.Fields("os_status").Value), "", .Fields("os_status").Value)
                            txt_OS_Status_Sub.Text = IIf(IsDBNull(.Fields("os_status_sub").Value), "", .Fields("os_status_sub").Value)
                            txt_OS_Nome_Solicitante.Text = IIf(IsDBNull(.Fields("os_solicitante").Value), "", .Fields("os_solicitante").Value)
                            txt_UC_Id.Text = IIf(IsDBNull(.Fields("id_uc").Value), "", .Fields("id_uc").Value)
                            txt_UC_Nome.Text = IIf(IsDBNull(.Fields("nome").Value), "", .Fields("nome").Value)

                            ' The eleven-character code is split as 3.2.6; for example 12345678901
                            ' becomes 123.45.678901, and a null code shows as 000.00.000000.
                            txt_UC_Zlc.Text = IIf(IsDBNull(.Fields("zlc").Value), "00000000000", .Fields("zlc").Value)
                            txt_UC_Zlc.Text = Strings.Left(txt_UC_Zlc.Text, 3) & "." & Mid(txt_UC_Zlc.Text, 4, 2) & "." & Strings.Right(txt_UC_Zlc.Text, 6)

                            txt_Parcela_Id.Text = IIf(IsDBNull(.Fields("id").Value), 0, .Fields("id").Value)
                            txt_Parcela_Valor_Total_Divida.Text = IIf(IsDBNull(.Fields("valor_total_divida").Value), 0, .Fields("valor_total_divida").Value)
                            txt_Parcela_Valor_Parcelado.Text = IIf(IsDBNull(.Fields("valor_parcelado").Value), 0, .Fields("valor_parcelado").Value)
                            txt_Parcela_Valor_Entrada.Text = IIf(IsDBNull(.Fields("valor_entrada").Value), 0, .Fields("valor_entrada").Value)
                            txt_Parcela_Quantidade_Parcelas.Text = IIf(IsDBNull(.Fields("quantidade_parcelas").Value), 0, .Fields("quantidade_parcelas").Value)
                            txt_Parcela_Tipo_Parcela.Text = IIf(IsDBNull(.Fields("tipo_parcela").Value), "F", .Fields("tipo_parcela").Value)
                            ' Only the stored code F maps to "Fatura"; any other code, not only a
                            ' card code, is shown as "Cartão".
                            If txt_Parcela_Tipo_Parcela.Text = "F" Then
                                txt_Parcela_Tipo_Parcela.Text = "Fatura"
                            Else
                                txt_Parcela_Tipo_Parcela.Text = "Cartão"
                            End If
                        End If
                        .Close()
                    End If
                End With
            End If

            ' The box is only set when the query returned a row, so a plan that is not found
            ' leaves the grid empty.
            If txt_Parcela_Id.Text.Trim <> "" Then
                CarregaParcelas()
            End If
        Catch ae As Exception
            ' Wraps the failure with the routine name and keeps the original exception as the
            ' inner one; the same pattern is used by every routine below.
            Throw New Exception("Erro: " & Err.Description & " na Rotina LocalizaOs", ae)
        End Try
    End Sub

    ''' <summary>
    ''' Public so that frmBaixa_Parcela, which receives its name as text, can invoke it to reload
    ''' the grid after a settlement. The column aliases chosen here are the names that the other
    ''' methods use to look up cells.
    ''' </summary>
    Public Sub CarregaParcelas()
        Dim lstrSql As String = ""

        ' S and V both come from the header's img_ctrl value as placeholders; PintaPrazos later
        ' replaces them with icons and treats a cell that is still empty as not yet painted.
        lstrSql &= " SELECT `parcelamento_fatd`.`img_ctrl` AS `S` " & vbNewLine
        lstrSql &= "      , `parcelamento_fatd`.`img_ctrl` AS `V` " & vbNewLine
        lstrSql &= "      , `" & _tabela_parcelamento_det & "`.`id` AS `Cód. Detalhe Parcelamento` " & vbNewLine
        lstrSql &= "      , `" & _tabela_parcelamento_det & "`.`id_parcela` AS `Cód. Parcelamento` " & vbNewLine
        lstrSql &= "      , `" & _tabela_parcelamento_det & "`.`numero_parcela` AS `Parcela` " & vbNewLine
        lstrSql &= "      , FORMAT(`" & _tabela_parcelamento_det & "`.`valor`, 2, 'pt_BR') AS `Valor Parcela` " & vbNewLine
        lstrSql &= "      , `" & _tabela_parcelamento_det & "`.`data_referencia_faturamento` AS `Referência` " & vbNewLine
        lstrSql &= "      , `" & _tabela_parcelamento_det & "`.`data_pagamento` AS `Data Pgto` " & vbNewLine
        lstrSql &= vbTab & "  , `" & _tabela_parcelamento_det & "`.`protocolo_atendimento_pagamento` AS `Protocolo Pgto` " & vbNewLine
        lstrSql &= "      , `banco`.`id` AS `Cod. Banco Pgto` " & vbNewLine
        lstrSql &= "      , `banco`.`descricao` AS `Banco Pgto` " & vbNewLine
        lstrSql &= "      , COALESCE(`usuarios`.`login`, '') AS `Usuario Pgto` " & vbNewLine
        lstrSql &= " FROM `" & _tabela_parcelamento & "` AS `parcelamento_fatd`" & vbNewLine
        ' Inner join to the single configuration row 'parcelamento.Banco'; if that row is missing,
        ' the query returns no rows at all.
        lstrSql &= "      JOIN `" & classPrincipal.strBD_MelreLia & "`.`configuracoes` ON `configuracoes`.`nome` IN ('parcelamento.Banco')" & vbNewLine
        ' LEFT JOIN, so a plan without detail rows still gives one grid row whose installment
        ' columns are null.
        lstrSql &= " LEFT JOIN `" & classPrincipal.strBD_MelreLia & "`.`" & _tabela_parcelamento_det & "` ON `" & _tabela_parcelamento_det & "`.`id_parcela` = `parcelamento_fatd`.`id` " & vbNewLine
        lstrSql &= " LEFT JOIN `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` ON `parcelamento`.`id_parcela` = `" & _tabela_parcelamento_det & "`.`id_parcela` AND `parcelamento`.`numero_parcela` = `" & _tabela_parcelamento_det & "`.`numero_parcela` " & vbNewLine
        lstrSql &= " LEFT JOIN `" & classPrincipal.strBD_MelreLia & "`.`usuarios`  ON `usuarios`.`id` = `" & _tabela_parcelamento_det & "`.`id_usuario_pagamento` " & vbNewLine
        ' When the billing-side installment is flagged 'P', the bank shown is the configured
        ' parcelamento bank; otherwise it is the bank stored on the detail row.
        lstrSql &= " LEFT JOIN `" & classPrincipal.strBD_MelreLia & "`.`banco` ON `banco`.`id` = IF(`parcelamento`.`flg` = 'P', `configuracoes`.`valor`, `" & _tabela_parcelamento_det & "`.`id_banco_pagamento`) " & vbNewLine
        lstrSql &= " WHERE `parcelamento_fatd`.`id` = '" & EscaparSql(_id_parcela) & "'" & vbNewLine
        lstrSql &= " ORDER BY `" & _tabela_parcelamento_det & "`.`numero_parcela`; "

        ' Also removes the image columns added last time, which Alinhamento_Colunas adds back
        ' after the fill.
        dgvParcelas.Columns.Clear()
        classMySQL.FillDataGrid(lstrSql, dgvParcelas)
        Call Alinhamento_Colunas()
    End Sub

    ''' <summary>
    ''' Hides the three id columns but keeps them in the grid, because the click handler and
    ''' EstornarParcela read their values.
    ''' </summary>
    Private Sub Alinhamento_Colunas()
        With dgvParcelas
            .Columns("Cód. Detalhe Parcelamento").Visible = False
            .Columns("Cód. Parcelamento").Visible = False
            .Columns("Cod. Banco Pgto").Visible = False
            .Columns("Parcela").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Valor Parcela").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("Referência").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Data Pgto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Protocolo Pgto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Usuario Pgto").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        ' Appended after the data columns, so the action buttons are always the last two columns.
        dgvParcelas.Columns.Add(column_Image_Baixa)
        dgvParcelas.Columns.Add(column_Image_Estorno)
        ' The rows grow to fit their font: Mono draws no text that is taller than its row.
        dgvParcelas.AutoResizeRows()

        ' Header clicks cannot reorder the rows; the grid stays in the installment-number order
        ' set by the query.
        For Each coluna As DataGridViewColumn In dgvParcelas.Columns
            coluna.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Sets the status icon (S) and the due-date icon (V) for each visible row. On Error Resume
    ''' Next makes a failing statement be skipped, after which the loop carries on.
    ''' </summary>
    Private Sub PintaPrazos()
        On Error Resume Next
        ' "Today" comes from the database server clock and not from the local machine.
        Dim lDtaAtual As DateTime = classPrincipal.GetDataHoraMySQL()
        Dim lvlrData_Pgto As String = ""
        Dim lvlrData_Ref As String = ""
        Dim lvlrNum_Banco As String = ""
        Dim lDta_Ref As Date = Nothing
        Dim lDta_Pgto As Date = Nothing

        With dgvParcelas
            ' The first two columns, S and V, stay in view while the grid scrolls sideways.
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True
        End With

        For Each linha As DataGridViewRow In dgvParcelas.Rows
            ' A row is painted only while it is on screen and its S cell is still empty; once an
            ' icon is stored the cell text is no longer empty, so each row is painted once per
            ' grid load.
            If linha.Displayed = True And String.IsNullOrEmpty(linha.Cells("S").Value.ToString) Then
                lvlrNum_Banco = IIf(String.IsNullOrEmpty(linha.Cells("Cod. Banco Pgto").Value.ToString), "", linha.Cells("Cod. Banco Pgto").Value.ToString)
                lvlrData_Pgto = IIf(String.IsNullOrEmpty(linha.Cells("Data Pgto").Value.ToString), "", linha.Cells("Data Pgto").Value.ToString)
                lvlrData_Ref = IIf(String.IsNullOrEmpty(linha.Cells("Referência").Value.ToString), "", linha.Cells("Referência").Value.ToString)
                ' Text that is not a date falls back to the floor date, so a missing due or
                ' payment date compares as earlier than any real date.
                lDta_Ref = IIf(IsDate(lvlrData_Ref), lvlrData_Ref, "1900-01-01")
                lDta_Pgto = IIf(IsDate(lvlrData_Pgto), lvlrData_Pgto, "1900-01-01")
                ' An installment counts as open only when it has neither a payment date nor a
                ' payment bank; either one of the two makes it paid.
                If lvlrData_Pgto = "" And lvlrNum_Banco = "" Then
                    linha.Cells("S").Value = Me.imglistStatus.Images(1) : linha.Cells("S").ToolTipText = "Parcela em aberto"
                Else
                    linha.Cells("S").Value = Me.imglistStatus.Images(2) : linha.Cells("S").ToolTipText = "Parcela quitada"
                End If

                If lvlrData_Pgto = "" And lvlrNum_Banco = "" Then
                    ' An open installment is overdue when its reference date falls before the
                    ' first day of the current server month; for example, a reference in the
                    ' previous month is overdue, and one in the current month is still to come.
                    If lDta_Ref < CDate("01/" & Format$(lDtaAtual, "MM/yyyy")) Then
                        linha.Cells("V").Value = Me.imglistStatus.Images(0) : linha.Cells("V").ToolTipText = "Parcela vencida"
                    Else
                        linha.Cells("V").Value = Me.imglistStatus.Images(7) : linha.Cells("V").ToolTipText = "Parcela a vencer"
                    End If
                Else
                    ' A paid installment is late when its reference date is earlier than its
                    ' payment date, so a payment made on the reference date itself still counts as
                    ' on time.
                    If lDta_Ref < lDta_Pgto Then
                        linha.Cells("V").Value = Me.imglistStatus.Images(5) : linha.Cells("V").ToolTipText = "Parcela paga fora do prazo"
                    Else
                        linha.Cells("V").Value = Me.imglistStatus.Images(3) : linha.Cells("V").ToolTipText = "Parcela paga no prazo"
                    End If
                End If
                linha.Cells("cBaixar").ToolTipText = "Baixar Parcela"
                linha.Cells("cEstornar").ToolTipText = "Estornar Baixa"
                linha.Cells("cSalvar").ToolTipText = "Salvar"
            End If
            ' Lets the form handle pending messages after each row, so the window keeps responding
            ' while the loop runs.
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ' Runs only while this form is the active one, so a form left in the background does no
        ' repainting.
        If GetActiveWindow() = Me.Handle Then Call PintaPrazos()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub pnlLegendas_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles pnlLegendas.Paint
        Dim lFont As New Font("Segoe UI", 8, FontStyle.Bold)
        Dim sFont As New Font("Segoe UI", 8)

        ' x and y are the base point, and every label and icon is placed at a fixed offset from
        ' them.
        Dim x As Integer = 10
        Dim y As Integer = 20
        ' Clears the panel to the system control colour first, so each repaint starts from a blank
        ' panel.
        e.Graphics.Clear(Color.FromKnownColor(KnownColor.Control))

        'Parcela (S)
        e.Graphics.DrawString("S", lFont, Brushes.Black, x, y - 15)
        e.Graphics.DrawString("- Parcela:", lFont, Brushes.Black, x + 10, y - 15)
        e.Graphics.DrawImage(imglistStatus.Images(1), x + 10, y)
        e.Graphics.DrawString("Em Aberto", sFont, Brushes.Black, x + 30, y + 2)
        e.Graphics.DrawImage(imglistStatus.Images(2), x + 10, y + 20)
        e.Graphics.DrawString("Quitada", sFont, Brushes.Black, x + 30, y + 22)

        'Vencimentos (V)
        e.Graphics.DrawString("V", lFont, Brushes.Black, x, y + 50)
        e.Graphics.DrawString("- Venctos:", lFont, Brushes.Black, x + 10, y + 50)
        e.Graphics.DrawImage(imglistStatus.Images(0), x + 10, y + 65)
        e.Graphics.DrawString("Vencida", sFont, Brushes.Black, 40, y + 67)
        e.Graphics.DrawImage(imglistStatus.Images(7), x + 10, y + 85)
        e.Graphics.DrawString("A Vencer", sFont, Brushes.Black, 40, y + 87)
        e.Graphics.DrawImage(imglistStatus.Images(3), x + 10, y + 105)
        e.Graphics.DrawString("Paga no Prazo", sFont, Brushes.Black, 40, y + 107)
        e.Graphics.DrawImage(imglistStatus.Images(5), x + 10, y + 125)
        e.Graphics.DrawString("Paga Fora Prazo", sFont, Brushes.Black, 40, y + 127)

        e.Graphics.DrawString("D", lFont, Brushes.Black, x, y + 155)
        e.Graphics.DrawString("- Diferença Pgto.:", lFont, Brushes.Black, x + 10, y + 155)
        e.Graphics.DrawImage(imglistStatus.Images(0), x + 10, y + 170)
        e.Graphics.DrawString("Com Diferença", sFont, Brushes.Black, x + 30, y + 172)
        e.Graphics.DrawImage(imglistStatus.Images(2), x + 10, y + 190)
        e.Graphics.DrawString("Sem Diferença", sFont, Brushes.Black, x + 30, y + 192)
        e.Graphics.DrawImage(imglistStatus.Images(4), x + 10, y + 210)
        e.Graphics.DrawString("Em Aberto", sFont, Brushes.Black, x + 30, y + 212)
        ' The two fonts are created on every paint, so they are disposed at the end of each paint.
        lFont.Dispose()
        sFont.Dispose()
    End Sub

    Private Sub dgvParcelas_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvParcelas.CellContentClick
        Try
            Dim ColunaClicada As Integer
            Dim lOpcao As Boolean

            ' Clicks on the header row have a negative index and are ignored.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            ' Commits a pending cell edit before the row values are read below.
            If dgvParcelas.CurrentCell.IsInEditMode AndAlso _
               dgvParcelas.IsCurrentCellDirty Then

                dgvParcelas.EndEdit()
            End If

            ColunaClicada = e.ColumnIndex
            lOpcao = ColunaClicada = dgvParcelas.Columns("cBaixar").Index
            If lOpcao Then
                ' Settling is refused when the row already has a bank or a payment date, which is
                ' the same "paid" test that PintaPrazos uses.
                If dgvParcelas.Rows(e.RowIndex).Cells("Cod. Banco Pgto").Value.ToString <> "" Or dgvParcelas.Rows(e.RowIndex).Cells("Data Pgto").Value.ToString <> "" Then
                    MessageBox.Show("Não é possível baixar uma parcela já paga!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    ' Shown modeless, with this form as the owner; the method name passed along
                    ' lets the new form ask for a grid reload.
                    Dim lFrmBaixaParcela As New frmBaixa_Parcela(dgvParcelas.Rows(e.RowIndex), "CarregaParcelas")
                    lFrmBaixaParcela.Show(Me)
                End If
            Else
                lOpcao = ColunaClicada = dgvParcelas.Columns("cEstornar").Index
                If lOpcao Then
                    ' Two fixed logins may always reverse; any other user needs the access type
                    ' Administrador.
                    If classPrincipal.usuario.login.ToUpper <> "SELTEZA" And classPrincipal.usuario.login.ToUpper <> "ADMIN" Then
                        If classPrincipal.usuario.tipoAcesso <> "Administrador" Then
                            MessageBox.Show("Apenas Administradores do Sistema podem Estornar Ordens de Serviço!", "MelreLia", MessageBoxButtons.OK, MessageBoxIcon.Information)
                            Exit Sub
                        End If
                    End If
                    If dgvParcelas.Rows(e.RowIndex).Cells("Cod. Banco Pgto").Value.ToString = "" And dgvParcelas.Rows(e.RowIndex).Cells("Data Pgto").Value.ToString = "" Then
                        MessageBox.Show("Não é possível estornar uma parcela não paga!", "Aviso", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                        Exit Sub
                    Else
                        Dim ldr_Confirma As DialogResult

                        ldr_Confirma = MessageBox.Show("Deseja realmente estornar a parcela " & dgvParcelas.Rows(e.RowIndex).Cells("Parcela").Value & " do Parcelamento " & dgvParcelas.Rows(e.RowIndex).Cells("Cód. Parcelamento").Value & "?", "Confirmação", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

                        If ldr_Confirma = Windows.Forms.DialogResult.Yes Then
                            ' The bank id decides the path: an installment paid through the
                            ' configured parcelamento bank is blocked while its bill is being
                            ' collected, and otherwise the billing user is warned to reprocess the
                            ' bill; the card bank is always refused.
                            If dgvParcelas.Rows(e.RowIndex).Cells("Cod. Banco Pgto").Value.ToString = classPrincipal.GetConfig("parcelamento.Banco", Nothing, "", "") Then
                                If Fatura_Parcelamento_Em_Arrecadacao(dgvParcelas.Rows(e.RowIndex)) Then
                                    MessageBox.Show("Não é possível estornar parcelas pagas em faturas em arrecadação!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    Exit Sub
                                End If
                                MessageBox.Show("Após o estorno da parcela, é necessário que o faturista reprocesse a fatura", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            ElseIf dgvParcelas.Rows(e.RowIndex).Cells("Cod. Banco Pgto").Value.ToString = classPrincipal.GetConfig("parcelamento.Banco.Cartao", Nothing, "", "") Then
                                MessageBox.Show("Não é possível estornar parcelas pagas pelo banco de parcelamento de cartões")
                                Exit Sub
                            End If
                            ' The grid is reloaded after the reversal is attempted, whether it
                            ' succeeded or not.
                            Call EstornarParcela(dgvParcelas.Rows(e.RowIndex))
                            Call CarregaParcelas()
                        End If
                    End If
                End If
            End If
        Catch ae As Exception
            Throw New Exception("Erro: " & Err.Description & " na Rotina dgvParcelas_CellContentClick", ae)
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when the installment's billing row is tied to a bill whose flgst is not 'C',
    ''' matched either by the same billing month or by a cancellation month. It also returns True
    ''' when the query fails, so a failed check still blocks the reversal.
    ''' </summary>
    Private Function Fatura_Parcelamento_Em_Arrecadacao(linhagrid As DataGridViewRow) As Boolean
        Try
            Dim lstrSQL As String = ""
            Dim lrst_Lista As New Recordset
            Dim lstr_CodDivida As String = linhagrid.Cells("Cód. Parcelamento").Value.ToString
            Dim lstr_NumParcela As String = linhagrid.Cells("Parcela").Value.ToString

            lstrSQL &= " SELECT * " & vbNewLine
            lstrSQL &= " FROM `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` " & vbNewLine
            ' STR_TO_DATE and DATE_FORMAT turn the YYYYMM billing month into MM/YYYY, so it can be
            ' compared with cancelada_mesano.
            lstrSQL &= " LEFT JOIN `" & classPrincipal.strBD_Faturamento & "`.`nf` ON `parcelamento`.`unid_id` = `nf`.`unid_id` AND `parcelamento`.`cons_id` = `nf`.`cons_id` AND (`parcelamento`.`anomes_fat` = `nf`.`anomes_fat` OR `cancelada_mesano` = DATE_FORMAT(STR_TO_DATE(`parcelamento`.`anomes_fat`, '%Y%m'), '%m/%Y')) " & vbNewLine
            lstrSQL &= " WHERE `parcelamento`.`id_parcela` = '" & EscaparSql(lstr_CodDivida) & "' " & vbNewLine
            lstrSQL &= "   AND `parcelamento`.`numero_parcela` = '" & EscaparSql(lstr_NumParcela) & "' " & vbNewLine
            ' The WHERE clause tests a column of the left-joined table, so billing rows with no
            ' matching bill give a null here and are left out, and only rows that do have a bill
            ' are counted.
            lstrSQL &= "   AND `nf`.`flgst` NOT IN ('C');"

            If classMySQL.Consultar(lstrSQL, lrst_Lista, True, True) = True Then
                Dim lbln_Em_Arrecadacao As Boolean = lrst_Lista.RecordCount > 0
                If lrst_Lista.State = ADODB.ObjectStateEnum.adStateOpen Then lrst_Lista.Close()
                Return lbln_Em_Arrecadacao
            End If
            Return True
        Catch ae As Exception
            Throw New Exception("Erro: " & Err.Description & " na Rotina Fatura_Parcelamento_Em_Arrecadacao", ae)
        End Try
    End Function

    ''' <summary>
    ''' Clears the payment on the detail row and the billing mark on the matching billing row in one
    ''' multi-table UPDATE, then logs the reversal using the values that the grid row held before
    ''' the change.
    ''' </summary>
    Private Sub EstornarParcela(linhagrid As DataGridViewRow)
        Try
            Dim lSql As String = ""
            Dim lLog As String = ""
            Dim lstr_CodDivida As String = linhagrid.Cells("Cód. Parcelamento").Value.ToString
            Dim lstr_NumParcela As String = linhagrid.Cells("Parcela").Value.ToString
            Dim lstr_DataPgto As String = linhagrid.Cells("Data Pgto").Value.ToString
            Dim lstr_ProtocoloPgto As String = linhagrid.Cells("Protocolo Pgto").Value.ToString
            Dim lint_User_Id As Integer = classPrincipal.usuario.id
            Dim lstr_User_Login As String = classPrincipal.usuario.login
            Dim lNumBanco As String = linhagrid.Cells("Cod. Banco Pgto").Value.ToString
            Dim lNomBanco As String = linhagrid.Cells("Banco Pgto").Value.ToString

            lSql &= " UPDATE `" & classPrincipal.strBD_MelreLia & "`.`" & _tabela_parcelamento_det & "`" & vbNewLine
            ' LEFT JOIN, so the detail row is still cleared when there is no billing row; the
            ' detail id is cast to text so that it can be compared with the billing table's
            ' id_parcela.
            lSql &= " LEFT JOIN `" & classPrincipal.strBD_Faturamento & "`.`parcelamento` ON CAST(`" & _tabela_parcelamento_det & "`.`id_parcela` AS CHAR) = `parcelamento`.`id_parcela` AND `" & _tabela_parcelamento_det & "`.`numero_parcela` = `parcelamento`.`numero_parcela`" & vbNewLine
            lSql &= " SET "
            lSql &= " `" & _tabela_parcelamento_det & "`.`data_pagamento` = null," & vbNewLine
            lSql &= " `" & _tabela_parcelamento_det & "`.`protocolo_atendimento_pagamento` = null," & vbNewLine
            lSql &= " `" & _tabela_parcelamento_det & "`.`id_banco_pagamento` = null," & vbNewLine
            lSql &= " `" & _tabela_parcelamento_det & "`.`id_usuario_pagamento` = null," & vbNewLine
            lSql &= " `parcelamento`.`flg` = ''," & vbNewLine
            lSql &= " `parcelamento`.`anomes_fat` = null" & vbNewLine
            lSql &= " WHERE `" & _tabela_parcelamento_det & "`.`id_parcela` = '" & EscaparSql(lstr_CodDivida) & "'" & vbNewLine
            lSql &= "   AND `" & _tabela_parcelamento_det & "`.`numero_parcela` = '" & EscaparSql(lstr_NumParcela) & "';"

            ' The log entry is written only when the update reports success; the result of the log
            ' insert itself is not checked.
            If classMySQL.Executar(lSql, True, True, 0) Then
                ' The log text records the user's login and id, the local date of the reversal,
                ' and the payment date, protocol and bank that were cleared, each value escaped
                ' before it goes into the quoted string.
                lLog &= " INSERT INTO `log_parcelamento_det` (`id_parcela`, `numero_parcela`, `acao`) VALUES ('" & EscaparSql(lstr_CodDivida) & "', '" & EscaparSql(lstr_NumParcela) & "', 'O USUARIO " & EscaparSql(lstr_User_Login) & " (" & lint_User_Id & ") ESTORNOU EM " & Date.Now.ToString("dd/MM/yyyy") & " A BAIXA DA PARCELA DE NUMERO " & EscaparSql(lstr_NumParcela) & " DO PARCELAMENTO " & EscaparSql(lstr_CodDivida) & " - COM PAGAMENTO REALIZADO EM " & EscaparSql(lstr_DataPgto) & " - PROTOCOLO " & EscaparSql(lstr_ProtocoloPgto) & " - BANCO " & EscaparSql(lNomBanco) & " (" & EscaparSql(lNumBanco) & ").') "
                classMySQL.Executar(lLog, True, True, 0)
                MessageBox.Show("Estorno da parcela realizado!", "Informação", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Estorno da parcela não pode ser realizado!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Catch ae As Exception
            Throw New Exception("Erro: " & Err.Description & " na Rotina EstornarParcela", ae)
        End Try
    End Sub

End Class
