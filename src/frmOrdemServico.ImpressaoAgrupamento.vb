' Lets the user print and group the service orders listed in dtgResultado. The cut-print button
' works on the rows ticked in "Imp". It either prints each order to one chosen printer, or, when
' neither flag of the configured classification is set, builds one SQL listing of the ticked
' sequence numbers for ImprimirSuspensoesAbertas. The print button fills a Crystal report and its
' load subreport for the current row's UC. For grouping, a right-click opens menu_os and records
' mouse_position_inicial. Agrupar_OS_Click stores protocolo_mae/protocolo_sub_mae from that
' position, and Mostrar_OS_Filha shows the matching child rows. After each sort,
' Configura_Imagem_Os_Mae resets the icons and Oculta_Os_Filha hides the children again.
Imports Apoio.UI.Apoio
Imports MelreLia.modMensagem
Imports Relatorio.UI.modImpressao
Imports Modulos.classConstantes
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports Modulos.classGlobal
Imports Modulos.classFuncoes
Imports ADODB
Imports System.Threading

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports Cadastro.UI.modGeral
Imports MelreLia.CMC7
Imports System.Drawing.Text


Imports Medicao.UI
Imports Relatorio.UI
Imports GemBox.Spreadsheet
Imports System.Net.Mail

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

#Region "Declaração de variáveis privadas"

    'column images

    'mouse actions

    'agrupamento de OS

    'determina se uma OS esta ou nao agrupada

    'imagem que fica na opção evento



#End Region

#Region "Eventos de Controles"
    ''' <summary>
    ''' Prints the ticked orders in one of two ways, chosen by two flags read from the same
    ''' classificacao_comercial row: the row whose id comes from the "cod.class.susp.inad"
    ''' configuration key.
    ''' </summary>
    Private Sub btnImprimirCorte_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimirCorte.Click
        Dim dblProtocolo As String
        Dim lngMatricula As Integer

        Dim strTipoSuspensao As String
        Dim strObservacao, strSub_Protocolo As String

        Dim lInadimplentes As Boolean
        Dim lAvisos As Boolean

        lInadimplentes = GetValorCampoTabela("imprime_os_automatica", strBD_FatD & ".`classificacao_comercial`", "`id` = '" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "'", 0, False, "")
        lAvisos = GetValorCampoTabela("imprime_aviso_automatico", strBD_FatD & ".`classificacao_comercial`", "`id` = '" & GetConfig("cod.class.susp.inad", Nothing, "", "") & "'", 0, False, "")


        ' Nothing is printed unless at least one row has "Imp" ticked; otherwise only the warning
        ' at the end is shown.
        If dtgResultado.Rows.Cast(Of DataGridViewRow)().Any(Function(row) Convert.ToBoolean(row.Cells("Imp").Value) = True) Then
            ' If either flag is set, each order is printed on its own to a printer picked once. If
            ' neither is set, the orders are printed together as one report built from a query.
            If lAvisos Or lInadimplentes Then
                Dim printDialog As New PrintDialog()
                Dim result As DialogResult = printDialog.ShowDialog
                If result = Windows.Forms.DialogResult.OK Then
                    ' The same printer name goes to every print call, so the dialog is shown only
                    ' once for the whole batch.
                    Dim strNomeImpressora As String = printDialog.PrinterSettings.PrinterName

                    Dim frmAguarde = New Apoio.UI.frmAguarde("Aguarde! Imprimindo Todas as Ordens de Serviço de Corte...")
                    frmAguarde.Show(Me)

                    ' Rows are visited in grid order. When both flags are true, each row prints
                    ' its warning (aviso) before its order.
                    For Each row As DataGridViewRow In dtgResultado.Rows
                        If row.Cells("Imp").Value = True Then

                            dblProtocolo = row.Cells("Protocolo").Value.ToString
                            lngMatricula = row.Cells("Cód UC").Value
                            strSub_Protocolo = row.Cells("S").Value.ToString
                            ' The suspension type text is fixed and is the same for every printed
                            ' row.
                            strTipoSuspensao = "Processo de Suspensão por Inadimplemento"
                            strObservacao = row.Cells("Descrição Sol. Serviço").Value.ToString


                            If lAvisos = True Then
                                ImprimeOS_Aviso_Corte(dblProtocolo, lngMatricula, strTipoSuspensao, strObservacao, Me, False, strSub_Protocolo, "uc", True, strNomeImpressora)
                            End If

                            If lInadimplentes = True Then
                                ImprimeOS(dblProtocolo, lngMatricula, strTipoSuspensao, strObservacao, Me, False, strSub_Protocolo, "uc", True, strNomeImpressora)
                            End If

                        End If
                    Next
                    ' The wait form is closed before the grid is refreshed, so it does not stay
                    ' open during the new search.
                    frmAguarde.Close()

                    ' For the perfilUsuarioCOD profile, the data is refreshed by restarting the
                    ' background thread: it is aborted, isRunning is cleared, then it is started
                    ' again. Other profiles simply run Pesquisar again.
                    If usuario.perfil_menus = perfilUsuarioCOD Then
                        buttonThread.Abort()
                        isRunning = False
                        InicarThread()
                    Else
                        Pesquisar()
                    End If

                Else
                    MessageBox.Show("Não foi selecionada nenhuma Impressora para impresssão dos Cortes.", "Impressão de Cortes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If

            Else
                ' Builds a comma-separated list of the "Seq." values of the ticked rows for the IN
                ' clause. The string starts as Nothing, which VB treats as equal to String.Empty,
                ' so the first item gets no separator. For example, sequences 15, 22 and 40 give
                ' "15, 22, 40". CLng makes every item a whole number.
                Dim strTodosCodOs As String

                'Nenhum incorreto à ponto de aviso ou corte
                'Deve imprimir apenas o aviso
                For Each row As DataGridViewRow In dtgResultado.Rows
                    If row.Cells("Imp").Value = True Then
                        strTodosCodOs &= If(strTodosCodOs = String.Empty, "", ", ") & CLng(row.Cells("Seq.").Value).ToString()
                    End If
                Next

                Dim strSql As String

                strSql += " SELECT CAST(`os`.`sequencia_os` AS CHAR) AS `Seq. OS`, " & vbCrLf
                strSql += "        CAST(`os`.`id` AS CHAR)                   AS `Protocolo`, " & vbCrLf
                strSql += "        CAST(`os`.`id_sub` AS CHAR)               AS `Protocolo Sub`, " & vbCrLf
                strSql += "        `uc`.`zlc`                                AS `ZLC`, " & vbCrLf
                strSql += "        `uc_faturamento`.`livro`                   AS `Livro`, " & vbCrLf
                strSql += "        `uc_faturamento`.`rota`                   AS `Rota`, " & vbCrLf
                strSql += "        `uc_faturamento`.`sequencia`              AS `Sequencia`, " & vbCrLf
                strSql += "        `consumidor`.`nome`                       AS `Nome`, " & vbCrLf
                ' Builds the address as one text. For example, street "Rua A", no number, a blank
                ' complement, district "Centro" and city "X" give "Rua A, S/N - Centro - X". In
                ' MySQL, CONCAT returns NULL if the district or the city is NULL.
                strSql += "        CONCAT(`uc`.`endereco`, ', ', COALESCE(`uc`.`numero`, 'S/N'), IF(`uc`.`complemento` IS NULL OR TRIM(`uc`.`complemento`) = '', '', ' - '), COALESCE(TRIM(`uc`.`complemento`), ''), ' - ', `uc`.`bairro`, ' - ', `uc`.`cidade`) AS `Endereco`, " & vbCrLf
                strSql += "        `os_corte_nf`.`numero_nf`                 AS `Fatura`, " & vbCrLf
                strSql += "        `os_corte_nf`.`mesano`                    AS `Mês/Ano`, " & vbCrLf
                strSql += "        `os_corte_nf`.`datavenc`                  AS `Vcto.`, " & vbCrLf
                strSql += "        `os_corte_nf`.`valor`                     AS `Valor`, " & vbCrLf
                ' Days past due: a due date ten days before now gives 10, and a future due date
                ' gives a negative number.
                strSql += "        DATEDIFF(NOW(), `os_corte_nf`.`datavenc`) AS `Dias.V.`, " & vbCrLf
                strSql += "        `medidor`.`numero` AS `Medidor` " & vbCrLf

                ' Backticks are removed from the configured database names before they are wrapped
                ' in backticks, so each name stays inside its own quoting.
                strSql += " FROM `" & strBD_MelreLia.Replace("`", "") & "`.`os` " & vbCrLf
                strSql += " LEFT JOIN `uc` ON `uc`.`id` = `os`.`id_uc` " & vbCrLf
                strSql += " LEFT JOIN `" & strBD_MelreLia.Replace("`", "") & "`.`consumidor` ON `consumidor`.`id` = `os`.`id_consumidor` " & vbCrLf
                strSql += " LEFT JOIN `" & strBD_FatWin.Replace("`", "") & "`.`uc_faturamento` ON `uc`.`unid_id_fatwin` = `uc_faturamento`.`id` " & vbCrLf
                ' The invoice table is matched on id, id_sub and id_uc together. An order with
                ' several matching os_corte_nf records appears once for each of them, and an order
                ' with none still appears, with empty invoice columns.
                strSql += " LEFT JOIN `" & strBD_MelreLia.Replace("`", "") & "`.`os_corte_nf` ON `os_corte_nf`.`id` = `os`.`id` AND `os_corte_nf`.`id_sub` = `os`.`id_sub` AND `os_corte_nf`.`id_uc` = `os`.`id_uc` " & vbCrLf
                strSql += " LEFT JOIN `" & strBD_Medicao & "`.`medidor` ON `uc`.`id_medidor` = `medidor`.`id` " & vbCrLf
                strSql += " WHERE `os`.`sequencia_os` IN (" & strTodosCodOs & ")" & vbCrLf
                ' The text columns are cast to UNSIGNED so they sort as numbers: zone "10" comes
                ' after "9", not before "2".
                strSql += " ORDER BY CAST(`uc_faturamento`.`zona`  AS UNSIGNED), CAST(`uc_faturamento`.`livro` AS UNSIGNED), CAST(`uc_faturamento`.`conta` AS UNSIGNED) ;" & vbCrLf

                ImprimirSuspensoesAbertas(strSql, Me, False)
            End If
        Else
            MessageBox.Show("É necessário selecionar ao menos uma Ordem de Serviço para fazer impressão!", "Impressão de Cortes", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub
    Private Sub btnTodos_Click(sender As Object, e As EventArgs) Handles btnTodos.Click

        For Each row As DataGridViewRow In dtgResultado.Rows
            row.Cells("Imp").Value = Not lTodos
        Next
        lTodos = Not lTodos

        If lTodos = False Then
            btnTodos.Text = "Selecionar Todos"
        Else
            btnTodos.Text = "Desmarcar Todos"
        End If

    End Sub

    ''' <summary>
    ''' Returns True as soon as a matching order row has any of the four service dates empty; a
    ''' DBNull value turns into "" through ToString. It returns False when all four dates are
    ''' filled, when no row matches, or when the query fails. CLng throws if either protocol is not
    ''' numeric.
    ''' </summary>
    Private Function DatasNaoPreenchidas(pprotocolo As String, psub_protocolo As String) As Boolean
        Dim strSql As String = ""
        Dim rst As New ADODB.Recordset

        strSql &= " SELECT `data_atend_chegada`, `data_atend_localizacao`, `data_atend_desalocacao`, `data_atend_fim_previsto` "
        strSql &= " FROM `os` "
        strSql &= " WHERE `id` = " & CLng(pprotocolo).ToString() & " "
        strSql &= "   AND `id_sub` = " & CLng(psub_protocolo).ToString() & " "

        If Consultar(strSql, rst, True, True) Then
            Do While Not rst.EOF
                DatasNaoPreenchidas = (rst.Fields("data_atend_chegada").Value.ToString = "" Or rst.Fields("data_atend_localizacao").Value.ToString = "" Or rst.Fields("data_atend_desalocacao").Value.ToString = "" Or rst.Fields("data_atend_fim_previsto").Value.ToString = "")
                If DatasNaoPreenchidas = True Then Exit Do
                rst.MoveNext()
            Loop
            rst.Close()
        Else
            DatasNaoPreenchidas = False
        End If

    End Function

    ''' <summary>
    ''' The query only returns movements that are not cancelled, are linked to this order, and still
    ''' lack a departure or arrival time or km. So the result is True when no such movement exists,
    ''' and False when one does or when the query fails.
    ''' </summary>
    Private Function MovimentacoesVeiculosCompleta(pprotocolo As String, psub_protocolo As String) As Boolean
        Dim strSql As String = ""
        Dim rst As New ADODB.Recordset
        strSql &= " SELECT `movto_veiculo`.`id`,               " & vbCrLf
        strSql &= "        `movto_veiculo`.`indicativo`,       " & vbCrLf
        strSql &= "        `movto_veiculo`.`hora_saida`,       " & vbCrLf
        strSql &= "        `movto_veiculo`.`hora_chegada`,     " & vbCrLf
        strSql &= "        `movto_veiculo`.`km_saida`,         " & vbCrLf
        strSql &= "        `movto_veiculo`.`km_chegada`,       " & vbCrLf
        strSql &= "        `movto_veiculo_os`.`protocolo`,     " & vbCrLf
        strSql &= "        `movto_veiculo_os`.`sub_protocolo`  " & vbCrLf
        strSql &= " FROM `" & strBD_Veiculos & "`.`movto_veiculo` " & vbCrLf
        strSql &= " LEFT JOIN `" & strBD_Veiculos & "`.`movto_veiculo_os` ON `movto_veiculo`.`id` = `movto_veiculo_os`.`id_movto_veiculo` " & vbCrLf
        ' Requiring a linked movto_veiculo_os row makes this LEFT JOIN act like an inner join.
        strSql &= " WHERE `movto_veiculo_os`.`id` IS NOT NULL " & vbCrLf
        strSql &= "   AND `movto_veiculo_os`.`protocolo` = '" & CLng(pprotocolo).ToString() & "' " & vbCrLf
        strSql &= "   AND `movto_veiculo_os`.`sub_protocolo` = '" & CLng(psub_protocolo).ToString() & "' " & vbCrLf
        strSql &= "   AND ISNULL(`movto_veiculo`.`data_cancelamento`) " & vbCrLf
        strSql &= "   AND (   ISNULL(`movto_veiculo`.`hora_saida`) " & vbCrLf
        strSql &= "        OR ISNULL(`movto_veiculo`.`hora_chegada`) " & vbCrLf
        strSql &= "        OR ISNULL(`movto_veiculo`.`km_saida`) " & vbCrLf
        strSql &= "        OR ISNULL(`movto_veiculo`.`km_chegada`)) " & vbCrLf
        strSql &= " ORDER BY `movto_veiculo_os`.`id_movto_veiculo`" & vbCrLf

        If Consultar(strSql, rst, True, True) Then
            If rst.RecordCount = 0 Then
                MovimentacoesVeiculosCompleta = True
            Else
                MovimentacoesVeiculosCompleta = False
            End If
            rst.Close()
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' For the perfilUsuarioCOD profile the background thread started by InicarThread is aborted as
    ''' the form closes.
    ''' </summary>
    Private Sub frmOrdemServico_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
        End If

    End Sub

    ''' <summary>
    ''' Opens the inspection report for the current grid row. lngMatricula holds that row's
    ''' "Protocolo" value and is passed as the pProtocolo report parameter. lngCodigoUC is the row's
    ''' "Cód UC" value, or 0 when that cell is empty.
    ''' </summary>
    Private Sub btnImprimir_Click(sender As System.Object, e As System.EventArgs) Handles btnImprimir.Click
        Dim crr As New ReportDocument
        Dim strSql As String = ""
        Dim rstTermoOcorrenciaInspecao As New ADODB.Recordset
        Dim rstLevantamentoCarga As New ADODB.Recordset
        Dim lngMatricula As Long = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
        Dim lngCodigoUC As Integer = IIf(String.IsNullOrEmpty(dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString), 0, dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString)
        Dim frmAguarde = New Apoio.UI.frmAguarde
        frmAguarde.Show(Me)

        strSql = ""
        strSql += "SELECT " & vbCrLf
        strSql += " `uc`.`id`, " & vbCrLf
        strSql += " `uc`.`zlc`, " & vbCrLf
        strSql += " `uc`.`tipo_fase`, " & vbCrLf
        strSql += " `tarifa_classe`.`descricao_classe` AS `classe`, " & vbCrLf
        strSql += " `uc`.`grupo`, " & vbCrLf
        strSql += " `uc`.`situacao`, " & vbCrLf
        strSql += " `uc`.`id_consumidor`, " & vbCrLf
        strSql += " `uc`.`nome`, " & vbCrLf
        strSql += " `uc`.`cpf_cnpj`, " & vbCrLf
        strSql += " `uc`.`rg`, " & vbCrLf
        strSql += " `uc`.`cep`, " & vbCrLf
        strSql += " `uc`.`endereco`, " & vbCrLf
        strSql += " `uc`.`cidade`, " & vbCrLf
        strSql += " `uc`.`bairro`,  " & vbCrLf
        strSql += " `uc`.`uf`, " & vbCrLf
        strSql += " `uc`.`complemento`,  " & vbCrLf
        strSql += " `uc`.`numero`,   " & vbCrLf
        strSql += " `empresa`.`logotipo` " & vbCrLf
        strSql += " FROM `uc` " & vbCrLf
        ' Joining empresa with ON 1 = 1 adds the company logo to the uc row. If empresa has
        ' several rows, the uc row is repeated once for each of them.
        strSql += " LEFT JOIN `empresa` ON 1 = 1 " & vbCrLf
        strSql += " LEFT JOIN `tarifa_classe` ON `uc`.`id_classe_tarifaria` = `tarifa_classe`.`id`"
        strSql += "  WHERE `uc`.`id` = " & lngCodigoUC & "; "

        If Consultar(strSql, rstTermoOcorrenciaInspecao, True, True) Then
            ' When the UC is not found, no report is opened and no message is shown; only the wait
            ' form closes.
            If rstTermoOcorrenciaInspecao.RecordCount > 0 Then
                Try
                    ' The report file is loaded from the "rel" folder under the application
                    ' directory. If loading fails, the wait form is closed before the method
                    ' returns.
                    crr.Load(My.Application.Info.DirectoryPath + "\rel\RelTermoOcorrenciaInspecao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelTermoOcorrenciaInspecao.rpt`!", MsgBoxStyle.Critical)
                    frmAguarde.Close()
                    Exit Sub
                End Try
                crr.SetDataSource(rstTermoOcorrenciaInspecao)


                strSql = ""
                strSql += "SELECT " & vbCrLf
                strSql += " `uc`.`nome`, " & vbCrLf
                strSql += " `carga_det`.`descricao`, " & vbCrLf
                strSql += " `carga_det`.`quantidade`, " & vbCrLf
                strSql += " `carga_det`.`potencia_unitario`, " & vbCrLf
                strSql += " `carga_det`.`potencia_total` " & vbCrLf
                strSql += " FROM `uc` " & vbCrLf
                strSql += " LEFT JOIN `carga`     ON `uc`.`id`    = `carga`.`id_uc` " & vbCrLf
                ' carga_det rows are matched to carga by id. The subreport receives data only when
                ' the load query returns rows.
                strSql += " LEFT JOIN `carga_det` ON `carga`.`id` = `carga_det`.`id`" & vbCrLf
                strSql += " WHERE `uc`.`id` = " & lngCodigoUC & "; "
                If Consultar(strSql, rstLevantamentoCarga, True, True) Then
                    If rstLevantamentoCarga.RecordCount > 0 Then
                        crr.Subreports("subLevantamentoCarga").SetDataSource(rstLevantamentoCarga)
                    End If
                    rstLevantamentoCarga.Close()
                End If

                crr.SetParameterValue("pProtocolo", lngMatricula)

                Dim frmRelatorios As New Apoio.UI.frmRelatorio()
                frmRelatorios.Text = "Termo de Ocorrência e Inspeção - TOI"
                frmRelatorios.cryRpt = crr
                frmRelatorios.Show(Me)
            End If
            rstTermoOcorrenciaInspecao.Close()
        Else
            MsgBox("Erro ao consultar!", MsgBoxStyle.Critical)
        End If
        frmAguarde.Close()

    End Sub

    Private Sub dtgResultado_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles dtgResultado.CellMouseDown
        ' Clicks on the column header row (RowIndex -1) are ignored.
        If e.RowIndex = -1 Then Exit Sub

        'se nao for setor de falta de energia
        'se nao estiver em aberto
        If iint_Id_Setor_Filtro <> 1 Or Tsp_Filtros_Tsb_Em_Aberta.Checked = False Or dtgResultado.Rows.Count = 0 Or protocolo_mae <> String.Empty Or protocolo_sub_mae <> String.Empty Or dtgResultado.Rows(e.RowIndex).Cells("Cód Class. Comer.").Value <> GetConfig("cod.class.falta.energ", Nothing, "", "") Then
            ' The grouping menu is offered only under these conditions: sector filter 1 is set,
            ' the open-orders filter is checked, the grid has rows, no parent order is chosen yet,
            ' and the row's commercial class equals the "cod.class.falta.energ" setting.
            Exit Sub
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            If e.RowIndex >= 0 Then
                dtgResultado.ClearSelection()
                dtgResultado.Rows(e.RowIndex).Selected = True
                dtgResultado.CurrentCell = dtgResultado.Rows(e.RowIndex).Cells(e.ColumnIndex)
                ' The screen position of the click is saved because Agrupar_OS_Click runs later
                ' from the menu and uses it to find the row that was clicked.
                mouse_position_inicial = Windows.Forms.Control.MousePosition
                menu_os.Show(dtgResultado, dtgResultado.PointToClient(Control.MousePosition))
            End If
        End If
    End Sub

    Private Sub Agrupar_OS_Click(sender As Object, e As EventArgs)
        ' Turns the saved screen position into grid coordinates and finds the row under it. The
        ' parent order is that row, not the grid's current row.
        Dim hit As DataGridView.HitTestInfo = dtgResultado.HitTest(dtgResultado.PointToClient(mouse_position_inicial).X, dtgResultado.PointToClient(mouse_position_inicial).Y)
        If hit.RowIndex >= 0 Then
            If dtgResultado.Columns.Contains(column_image_agrupar_os.Name) Then

                '1 - coloco um accept na imagem da linha selecionada
                dtgResultado.Columns(column_image_agrupar_os.Name).Visible = True
                ' The chosen row gets the accept icon. Mostrar_OS_Filha leaves that icon in place
                ' for a parent order of the configured class, because none of its branches match
                ' that row.
                dtgResultado.Item(column_image_agrupar_os.Name, hit.RowIndex).Value = image_accept_group

                '2 - Armazeno qual é a os mae
                protocolo_mae = dtgResultado.Item("Protocolo", hit.RowIndex).Value

                protocolo_sub_mae = dtgResultado.Item("S", hit.RowIndex).Value

                '3 - Mostrar filhos da OS

                Mostrar_OS_Filha()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Hides every row whose "os_filha" is not "0", but only under sector filter 1 with open orders
    ''' checked. It then tries to give the focus back to the cell that was current before.
    ''' </summary>
    Private Sub Oculta_Os_Filha()
        'são aceito apenas ordens de serviço em aberto
        'possivelmente os impressos
        Dim rowSelected As DataGridViewCell = dtgResultado.CurrentCell

        ' The current cell is cleared first because the grid will not hide the row that holds the
        ' current cell.
        dtgResultado.CurrentCell = Nothing

        If iint_Id_Setor_Filtro = 1 And Tsp_Filtros_Tsb_Em_Aberta.Checked = True Then
            Dim selectedRow As DataGridViewRow = dtgResultado.CurrentRow
            ' Nor will it hide the row at the binding's position, so that position moves to the
            ' first row that stays visible.
            Dim rowFica As DataGridViewRow = dtgResultado.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(row) row.Cells("os_filha").Value = "0")
            If rowFica IsNot Nothing Then BindingContext(dtgResultado.DataSource).Position = rowFica.Index

            For Each row As DataGridViewRow In dtgResultado.Rows
                ' This method only hides rows. Hidden child rows are shown again only by
                ' Mostrar_OS_Filha.
                If row.Cells("os_filha").Value <> "0" Then
                    row.Visible = False
                End If
            Next
            ' The counter shows only the visible rows, so hidden child orders are not counted.
            Tsp_Setores_Tst_Qtde.Text = Format(dtgResultado.Rows.Cast(Of DataGridViewRow)().Where(Function(row) row.Visible).Count, "#,0.")
        End If

        'tenho que retornar por que ao voltar a tela o próprio
        'sistema seleciona a primeira linha
        Try
            ' Finds the index of the first visible row. If none is visible, ?. gives Nothing,
            ' which becomes 0 when stored in the Integer.
            Dim indexRowDisplay As Integer = dtgResultado.Rows.Cast(Of DataGridViewRow)() _
                                                .Select(Function(row, index) New With {.Row = row, .Index = index}) _
                                                .FirstOrDefault(Function(x) x.Row.Visible)?.Index

            ' Returns the focus to the saved cell if its row is still visible, otherwise to the
            ' first cell of the first visible row. Any exception, for example when no cell was
            ' current before, is swallowed and leaves CurrentCell cleared.
            dtgResultado.CurrentCell = If(rowSelected.Visible = True, rowSelected, dtgResultado.Rows(indexRowDisplay).Cells(0))
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Sets each row's grouping icon against the chosen parent. Rows whose protocolo_mae/sub_mae
    ''' match the parent are its children: they get the remove icon and are shown. Other parent
    ''' orders, and rows of a different commercial class, get the disabled add icon. The remaining
    ''' non-parent rows get the add icon. Keys are compared as protocol-sub text, for example 123
    ''' and 4 give "123-4".
    ''' </summary>
    Private Sub Mostrar_OS_Filha()
        'são aceito apenas ordens de serviço em aberto
        'possivelmente os impressos

        If iint_Id_Setor_Filtro = 1 And Tsp_Filtros_Tsb_Em_Aberta.Checked = True Then
            For Each row As DataGridViewRow In dtgResultado.Rows
                If row.Cells("protocolo_mae").Value = protocolo_mae And row.Cells("sub_mae").Value = protocolo_sub_mae Then
                    row.Cells(column_image_agrupar_os.Name).Value = image_remove_group
                    row.Visible = True
                ElseIf (row.Cells("os_mae").Value = 1 And row.Cells("Protocolo").Value & "-" & row.Cells("S").Value <> protocolo_mae & "-" & protocolo_sub_mae) Or row.Cells("Cód Class. Comer.").Value <> GetConfig("cod.class.falta.energ", Nothing, "", "") Then
                    'OS MAE
                    row.Cells(column_image_agrupar_os.Name).Value = image_add_group_disabled
                ElseIf row.Cells("os_mae").Value = 0 And row.Cells("Protocolo").Value & "-" & row.Cells("S").Value <> protocolo_mae & "-" & protocolo_sub_mae Then
                    'aqui pode incluir as filhas de OS MAE
                    row.Cells(column_image_agrupar_os.Name).Value = image_add_group
                End If
            Next
            ' The counter is recalculated because showing the children changes how many rows are
            ' visible.
            Tsp_Setores_Tst_Qtde.Text = Format(dtgResultado.Rows.Cast(Of DataGridViewRow)().Where(Function(row) row.Visible).Count, "#,0.")
        End If
    End Sub
    ''' <summary>
    ''' Overwrites every grouping icon: rows with os_mae 1 get the parent icon and all other rows
    ''' get the empty one. This removes any accept, add or remove icons set while grouping.
    ''' </summary>
    Private Sub Configura_Imagem_Os_Mae()
        For Each row As DataGridViewRow In dtgResultado.Rows
            If row.Cells("os_mae").Value = 1 Then
                row.Cells(column_image_agrupar_os.Name).Value = image_os_mae
            Else
                row.Cells(column_image_agrupar_os.Name).Value = image_os_vazio
            End If

        Next
    End Sub

    ''' <summary>
    ''' Sorting resets the rows' grouping state in the grid, so icons and hidden children are
    ''' applied again. This runs only when the grouping column exists and the grid has rows.
    ''' protocolo_mae and protocolo_sub_mae are not cleared here.
    ''' </summary>
    Private Sub dtgResultado_Sorted(sender As Object, e As EventArgs) Handles dtgResultado.Sorted
        Dim _exists As Boolean = False
        For Each column As DataGridViewColumn In dtgResultado.Columns
            If column.Name = column_image_agrupar_os.Name Then
                _exists = True
                Exit For
            End If
        Next

        ' The icons are reset before the children are hidden, so every row has an icon set whether
        ' it ends up visible or hidden.
        If dtgResultado.Rows.Count <> 0 And _exists Then
            Configura_Imagem_Os_Mae()

            Oculta_Os_Filha()
        End If

    End Sub
#End Region

End Class
