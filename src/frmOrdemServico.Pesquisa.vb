Imports Modulos.classPrincipal
Imports ADODB
Imports Modulos.classMySQL
Imports Apoio.UI

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Imports [Enum] = MelreLia.relatorio.[Enum]

Partial Public Class frmOrdemServico

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one SELECT over `os` from the search box, the filter combo, the menus, the toolbar
    ''' toggles and the date range. It loads the result into dtgResultado, then adapts the grid to
    ''' the sector filter and, for the perfilUsuarioCOD profile, raises the alerts for the class
    ''' configured under "cod.class.falta.energ". criteriosSql carries the columns, joins and text
    ''' filter. whereSql collects clauses that each begin with AND, and it is appended to
    ''' criteriosSql only at the end.
    ''' </summary>
    Public Sub Pesquisar()

        ' Runs while the grid still holds the previous result's columns, before they are cleared
        ' further down; OrdemColunas is what FillDataGrid_Os_Ordem later receives.
        GravaOrdemColunas()

        'zera totalizador de falta de energia.
        sRetornaTotalizadorFaltaEnergiaChave("", 0)

        Dim criteriosSql As String = String.Empty
        Dim whereSql As String = String.Empty
        ' The search text is split on single spaces, so "rua centro" gives two words and, with no
        ' specific filter field, two ANDed groups. Two spaces in a row give an empty word, and
        ' empty text still gives one empty word; either becomes LIKE('%%'), which matches any
        ' non-null value.
        Dim values() As String = Split(SetStringMySql(txtCriterios.Text, False), " ")
        Dim i As Integer = 0
        Dim zz() As String
        ' Column expression of the chosen filter item; it is read on every search but used only
        ' when an item past index 0 is selected.
        Dim srtCampo = DirectCast(cmbFiltro.SelectedItem, clsMeuItemData).pobjValor

        lblAtualizando.Visible = True

        criteriosSql = "SELECT "
        ' The prazo image function gets 'dias' for a missing unit and 30 for a missing term. These
        ' six single-letter image columns come first, which the freezing of indexes 0 to 5 further
        ' down relies on.
        criteriosSql = criteriosSql & "  `get_img_prazo_os`(`os`.`id`, `os`.`id_sub`, `os`.`id_uc`, `os`.`id_class_comercial`, IFNULL(`os`.`unidade`,'dias'), `os`.`data`, `os`.`data_conclusao`, `os`.`data_cancelamento`, `os`.`data_reprovacao`, IFNULL(`os`.`prazo`,30)) 'P'" & vbCrLf
        criteriosSql = criteriosSql & ", `get_img_agendamento_os`(`os`.`data_agendamento`) 'A'" & vbCrLf
        criteriosSql = criteriosSql & ", `get_img_reprovacao_os`(`os`.`data_reprovacao`) 'R'" & vbCrLf
        criteriosSql = criteriosSql & ", `get_img_projeto_os`(`os`.`data_projeto`) 'J'" & vbCrLf
        criteriosSql = criteriosSql & ", `get_img_veiculo_os`(`os`.`data_atend_alocacao`, `os`.`data_atend_fim`) 'V'" & vbCrLf
        criteriosSql = criteriosSql & ", `get_img_operacao_os`(`os`.`data_atend_liberado_inicio`) 'O'" & vbCrLf

        criteriosSql = criteriosSql & ", COALESCE(`mv`.`descricao_veiculo`, '-') 'Cód. Veic.'" & vbCrLf

        criteriosSql = criteriosSql & ", `os`.`sequencia_os` 'Seq.'" & vbCrLf

        criteriosSql = criteriosSql & ", `os`.`id` 'Protocolo'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`id_sub` 'S'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data` 'Data/Hora'" & vbCrLf
        ' Expected date from GetDataLimite(date, unit code, term). For the class set under
        ' "cod.class.susp.inad" it uses 'DC' and the order's own prazo. Otherwise the unit is 'HS'
        ' for hour-based classes, 'DU' when prazo_uteis is 1, else 'DC'. The term is the class's
        ' urban term when ti is 'U', its rural term otherwise, and 30 if that is null. Example: ti
        ' 'R', unidade 'dias', prazo_uteis 1, prazo_rural 5 gives GetDataLimite(data, 'DU', 5).
        criteriosSql = criteriosSql & ",`GetDataLimite`(`os`.`data`, IF(`os`.`id_class_comercial` = '" & GetConfig("cod.class.susp.inad") & "', 'DC', COALESCE(IF(`cc`.`unidade` = 'horas','HS', IF(`cc`.`prazo_uteis` = 1, 'DU', 'DC')), 'DU')), IF(`os`.`id_class_comercial` = '" & GetConfig("cod.class.susp.inad") & "', `os`.`prazo`, COALESCE(IF(`os`.`ti` = 'U', `cc`.`prazo_urbano`, `cc`.`prazo_rural`), 30))) AS 'Prevista' " & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`id_consumidor` 'Cód Cons.'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`id_uc` 'Cód UC'" & vbCrLf
        ' Formats the zlc as the first 3, the next 2 and the last 6 characters joined by dots,
        ' preferring the new-connection row: "12345678901" becomes "123.45.678901".
        criteriosSql = criteriosSql & ", CONCAT(LEFT(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 3), '.', SUBSTR(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 4, 2), '.',RIGHT(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 6)) 'ZLC'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`nome` 'Nome'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`id_class_comercial` 'Cód Class. Comer.'" & vbCrLf
        criteriosSql = criteriosSql & ", `cc`.`descricao` 'Descrição Sol. Serviço'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(uc.in_un_seccionador,0) Seccionador " & vbCrLf
        ' Null becomes 0 so the later Convert.ToInt32 over this column never meets DBNull.
        criteriosSql = criteriosSql & ", COALESCE(uc.id_un_seccionador,0) Id_Seccionador " & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`ti` 'TI'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`solicitante` 'Solicitante'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`descricao_motivo` 'Motivo'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`prazo` 'Prazo'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(`os`.`unidade`, 'dias') 'Unidade'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_agendamento` 'Data Agendamento'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_conclusao` 'Data Conclusão'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_reprovacao` 'Data Reprovação'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_cancelamento` 'Data Cancelamento'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_projeto` 'Data Projeto'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_atend_alocacao` 'Data Alocação'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_atend_fim` 'Data Final Atend'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_atend_liberado_inicio` 'Data Lib Operação'" & vbCrLf

        ' Looks up the transformer in the measurement database by the meter of whichever
        ' consumer-unit row is joined; '-' when there is none.
        criteriosSql = criteriosSql & ", IFNULL((SELECT `med`.`descricao_transformador` FROM " & classPrincipal.strBD_Medicao & ".`medidor` `med` WHERE `med`.`id` = IFNULL(`uc_nova_ligacao`.`id_medidor`, `uc`.`id_medidor`)),'-') 'Trafo'" & vbCrLf

        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`numero_medidor`, `uc`.`numero_medidor`),'-') 'Medidor'" & vbCrLf

        ' Takes the first three characters of the route and left-pads them to three with zeros:
        ' route 7 shows "007", route 12345 shows "123". These strings are later quoted into the
        ' vital-consumer query.
        criteriosSql = criteriosSql & ", LPAD(LEFT(CAST(IFNULL(`uc_nova_ligacao`.`rota`, `uc`.`rota`) as CHAR),3),3,'0')  'Rota'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`uf`, `uc`.`uf`),'-') 'UF'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`cidade`, `uc`.`cidade`),'-') 'Cidade'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`bairro`, `uc`.`bairro`),'-') 'Bairro'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`endereco`, `uc`.`endereco`),'-') 'Endereço'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`numero`, `uc`.`numero`),'-') 'Número'" & vbCrLf
        criteriosSql = criteriosSql & ", IFNULL(IFNULL(`uc_nova_ligacao`.`complemento`, `uc`.`complemento`),'-') 'Complemento'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`status` 'Status'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`status_sub` 'Sub-Status'" & vbCrLf
        criteriosSql = criteriosSql & ", `cc`.`ds_setor` 'Setor'" & vbCrLf
        criteriosSql = criteriosSql & ", `u`.`nome` 'Usuário'" & vbCrLf
        criteriosSql = criteriosSql & ", `os`.`data_hora_usuario` 'Usuário Data/Hora'" & vbCrLf

        criteriosSql = criteriosSql & ", `alerta`" & vbCrLf

        ' 1 when at least one grouping row names this order as its parent, else 0.
        criteriosSql = criteriosSql & ", IF(COALESCE((SELECT `id` FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = `os`.`id` AND `sub_mae` = `os`.`id_sub` LIMIT 1), 0) = 0, 0, 1) AS `os_mae`"

        ' Comes from the os_filha join below: 1 when this order appears as a grouped child, and
        ' protocolo_mae and sub_mae then hold its parent; otherwise all three are 0.
        criteriosSql = String.Concat(criteriosSql, ", IF(COALESCE(`os_filha`.`id` , 0) = 0, 0, 1) AS `os_filha`")

        criteriosSql = String.Concat(criteriosSql, ", COALESCE(`os_filha`.`protocolo_mae`, 0) AS `protocolo_mae`")
        criteriosSql = String.Concat(criteriosSql, ", COALESCE(`os_filha`.`sub_mae`, 0)       AS `sub_mae`")

        ' Address neighbourhood id, read below into the list that fills the {b} placeholder.
        criteriosSql = String.Concat(criteriosSql, ", `logra_rua`.`id_bairro`", vbCrLf)

        criteriosSql = criteriosSql & "  FROM `os`" & vbCrLf
        ' The uc_nova_ligacao flag lets only one of these two joins match, so each
        ' IFNULL(uc_nova_ligacao.x, uc.x) picks the row that was joined.
        criteriosSql = criteriosSql & "  LEFT JOIN `uc` ON `os`.`id_uc` = `uc`.`id` AND `os`.`uc_nova_ligacao` = 0" & vbCrLf
        criteriosSql = criteriosSql & "  LEFT JOIN `uc_nova_ligacao` ON `os`.`id_uc` = `uc_nova_ligacao`.`id` AND `os`.`uc_nova_ligacao` = 1" & vbCrLf
        criteriosSql = criteriosSql & "  LEFT JOIN `classificacao_comercial` `cc` ON `cc`.`id` = `os`.`id_class_comercial`" & vbCrLf
        criteriosSql = criteriosSql & "  LEFT JOIN `nss`.`usuarios` `u` ON `u`.`id` = `os`.`id_usuario`" & vbCrLf
        criteriosSql = criteriosSql & "  LEFT JOIN `logra_rua` ON COALESCE(`uc`.`id_endereco`, `uc_nova_ligacao`.`id_endereco`) = `logra_rua`.`id`" & vbCrLf

        criteriosSql = String.Concat(criteriosSql, "  LEFT JOIN `ordem_servico_agrupamento` AS `os_filha` ON `os`.`id` = `os_filha`.`protocolo_agrupado` AND `os`.`id_sub` = `os_filha`.`sub_agrupado`", vbCrLf)

        ' Groups vehicle movements per protocol and sub-protocol, so at most one row joins per
        ' order and the order is not repeated. Both MAX values are taken independently, so
        ' id_movto_veiculo is the highest movement id for the order, not necessarily the one on
        ' the row with the highest id.
        criteriosSql = String.Concat(criteriosSql, "  LEFT JOIN ( SELECT MAX(`id`) AS `id`, ", vbCrLf,
                                     "                     MAX(`id_movto_veiculo`) AS `id_movto_veiculo`, ", vbCrLf,
                                     "                     `protocolo`, ", vbCrLf,
                                     "                     sub_protocolo ", vbCrLf,
                                     "              FROM `", strBD_Veiculos, "`.`movto_veiculo_os`", vbCrLf,
                                     "              GROUP BY protocolo, sub_protocolo ) `mvo` ON `os`.`id` = `mvo`.`protocolo` AND `os`.`id_sub` = `mvo`.`sub_protocolo` ", vbCrLf)
        criteriosSql = String.Concat(criteriosSql, "  LEFT JOIN `", classPrincipal.strBD_Veiculos, "`.`movto_veiculo` `mv` ON `mv`.`id` = `mvo`.`id_movto_veiculo`", vbCrLf)

        ' Ends in " AND " so the text filter can follow directly; the trim below removes whatever
        ' connector is left over.
        criteriosSql = criteriosSql & " WHERE `os`.`status` <> 'Em Projeto' AND "
        If cmbFiltro.SelectedIndex > 0 Then
            ' With a specific field chosen, the whole text is matched as one substring of that
            ' field.
            criteriosSql = criteriosSql & srtCampo & " LIKE('%" & SetStringMySql(txtCriterios.Text, False) & "%') OR "
        Else
            For Each value As String In values
                criteriosSql = criteriosSql & "("
                ' Each word must appear in at least one listed column: the inner loop ORs the
                ' columns, the trim drops the last " OR ", and ") AND " closes the group. Example:
                ' words a and b give (c1 LIKE('%a%') OR c2 LIKE('%a%')) AND (c1 LIKE('%b%') OR
                ' ...).
                For Each campo As String In p8ColunasFiltroIntegrado
                    criteriosSql = criteriosSql & campo & " LIKE('%" & value & "%') OR "
                Next
                criteriosSql = Microsoft.VisualBasic.Strings.Left(criteriosSql, criteriosSql.Length - 4) & ") AND "
            Next
        End If
        ' Removes the last four characters, which are " OR " after a single-field filter or "AND "
        ' after the last word group.
        criteriosSql = Microsoft.VisualBasic.Strings.Left(criteriosSql, criteriosSql.Length - 4) & " "

        ' Both options checked, or both unchecked, adds no restriction.
        If mnuConsumidor.Checked = True And mnuReclamante.Checked = True Then
            'FATURAMENTO E OS
        ElseIf mnuConsumidor.Checked = True And mnuReclamante.Checked = False Then
            'Apenas FATURAMENTO
            whereSql = whereSql & " AND (`os`.`id_consumidor` IS NOT NULL AND `os`.`id_uc` IS NOT NULL) "
        ElseIf mnuConsumidor.Checked = False And mnuReclamante.Checked = True Then
            'Apenas OS
            whereSql = whereSql & " AND (`os`.`id_reclamante` IS NOT NULL) "
        End If

        If iint_Id_Setor_Filtro > 0 Then
            whereSql = whereSql & " AND (`cc`.`id_setor` = " & iint_Id_Setor_Filtro & ") "
        End If

        ' With "Todas" unchecked, each checked toggle appends its stored fragment, in this fixed
        ' order.
        If Tsp_Filtros_Tsb_Todas.Checked = False Then

            If Tsp_Filtros_Tsb_Em_Aberta.Checked = True Then
                whereSql = whereSql & istr_Filtro_Em_Abertas
            End If

            If Tsp_Filtros_Tsb_Agendadas.Checked = True Then
                whereSql = whereSql & istr_Filtro_Agendadas
            End If

            If Tsp_Filtros_Tsb_Com_Alocacao.Checked = True Then
                whereSql = whereSql & istr_Filtro_Com_Alocacao
            End If

            If Tsp_Filtros_Tsb_Sem_Alocacao.Checked = True Then
                whereSql = whereSql & istr_Filtro_Sem_Alocacao
            End If

            If Tsp_Filtros_Tsb_Com_Operacao.Checked = True Then
                whereSql = whereSql & istr_Filtro_Com_Operacao
            End If

            If Tsp_Filtros_Tsb_Sem_Operacao.Checked = True Then
                whereSql = whereSql & istr_Filtro_Sem_Operacao
            End If

            If Tsp_Filtros_Tsb_Concluidas.Checked = True Then
                whereSql = whereSql & istr_Filtro_Concluidas
            End If

            If Tsp_Filtros_Tsb_Reprovadas.Checked = True Then
                whereSql = whereSql & istr_Filtro_Reprovadas
            End If

            If Tsp_Filtros_Tsb_Canceladas.Checked = True Then
                whereSql = whereSql & istr_Filtro_Canceladas
            End If

            If Tsp_Filtros_Tsb_Ordem_Servico.Checked = True Then
                whereSql = whereSql & istr_Filtro_Ordem_Servico
            End If

            If Tsp_Filtros_Tsb_Reclamacoes.Checked = True Then
                whereSql = whereSql & istr_Filtro_Reclamacao
            End If

        Else

            ' With "Todas" checked and no date filter, the date filter is switched on and the
            ' pickers are set to the last two years; these control changes remain after the
            ' search.
            If chkFiltrarData.Checked = False Then

                chkFiltrarData.Checked = True
                DateTimePicker1.Value = Date.Now.AddYears(-2)
                DateTimePicker2.Value = Date.Now

            End If

        End If

        If chkFiltrarData.Checked Then

            If rbDataSolicitacao.Checked Then

                ' Covers whole days, from the first picker's date at 00:00:00 to the second's at
                ' 23:59:59. With neither radio button checked, no date clause is added.
                whereSql = whereSql & " AND `os`.`data` BETWEEN '" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & " 23:59:59' "

            End If

            If rbDataConclusao.Checked Then

                whereSql = whereSql & " AND `os`.`data_conclusao` BETWEEN '" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & " 23:59:59' "

            End If
        End If
        ' Untyped, so Checked and Text below are resolved at run time on each menu item.
        Dim item

        ' Counts checked items in both class menus, skipping separators, to choose between the two
        ' branches below.
        For Each item In mnuSolicitacaoServicos.DropDownItems
            If Not TypeOf item Is ToolStripSeparator Then
                If item.Checked Then
                    i += 1
                End If
            End If
        Next

        For Each item In mnuReclamacao.DropDownItems
            If Not TypeOf item Is ToolStripSeparator Then
                If item.Checked Then
                    i += 1
                End If
            End If
        Next

        ' With no class checked, the search keeps only orders without a class instead of dropping
        ' the class filter.
        If i = 0 Then
            whereSql = whereSql & " AND `os`.`id_class_comercial` IS NULL "
        Else
            whereSql = whereSql & " AND ("

            For Each item In mnuSolicitacaoServicos.DropDownItems
                If Not TypeOf item Is ToolStripSeparator Then
                    If item.Checked Then

                        ' The class code is the menu text up to its first space: "X1 Descrição"
                        ' gives 'X1'.
                        zz = Split(item.Text, " ")
                        whereSql = whereSql & "`os`.`id_class_comercial` = '" & zz(0) & "' OR "

                    End If
                End If

            Next

            For Each item In mnuReclamacao.DropDownItems
                If Not TypeOf item Is ToolStripSeparator Then
                    If item.Checked Then
                        zz = Split(item.Text, " ")
                        whereSql = whereSql & "`os`.`id_class_comercial` = '" & zz(0) & "' OR "
                    End If
                End If
            Next

            whereSql = Microsoft.VisualBasic.Strings.Left(whereSql, whereSql.Length - 4)

            whereSql += ") "

        End If

        criteriosSql += whereSql

        ' Clears the columns so those inserted at index 0 in an earlier search do not remain;
        ' column_image_agrupar_os is one shared column object and cannot sit in the grid twice.
        dtgResultado.Columns.Clear()
        FillDataGrid_Os_Ordem(criteriosSql, dtgResultado, OrdemColunas)

        ' Moves the vehicle column to the display position of Seq. The grid shifts the columns in
        ' between, so in the query's own order, with the vehicle column right before Seq., the two
        ' swap places.
        If dtgResultado.Columns.Contains("Cód. Veic.") AndAlso dtgResultado.Columns.Contains("Seq.") Then
            dtgResultado.Columns("Cód. Veic.").DisplayIndex = dtgResultado.Columns("Seq.").DisplayIndex
        End If

        If iint_Id_Setor_Filtro = 6 Then

            Dim chkImprimir = New DataGridViewCheckBoxColumn(False)
            lTodos = False

            chkImprimir.Name = "Imp"
            chkImprimir.HeaderText = "Imprimir"
            chkImprimir.ReadOnly = False

            ' Inserted at index 0, which shifts every query column one place right.
            dtgResultado.Columns.Insert(0, chkImprimir)

            dtgResultado.ReadOnly = False

        ElseIf iint_Id_Setor_Filtro = 1 Then

            dtgResultado.Columns.Insert(0, column_image_agrupar_os)

            dtgResultado.Columns(column_image_agrupar_os.Name).Visible = True

            Configura_Imagem_Os_Mae()

        End If

        ' The first six columns are frozen. When a column was inserted at index 0 (sector filter 6
        ' or 1), the seventh is frozen too, so the same six query columns stay fixed.
        If dtgResultado.Columns.Count > 6 Then
            'Fixar Colunas
            dtgResultado.Columns(0).Frozen = True
            dtgResultado.Columns(1).Frozen = True
            dtgResultado.Columns(2).Frozen = True
            dtgResultado.Columns(3).Frozen = True
            dtgResultado.Columns(4).Frozen = True
            dtgResultado.Columns(5).Frozen = True
            dtgResultado.Columns(6).Frozen = If(iint_Id_Setor_Filtro = 6 Or iint_Id_Setor_Filtro = 1, True, False)

        End If

        ' Both buttons appear only with sector filter 6, together with the checkbox column.
        btnImprimirCorte.Visible = (iint_Id_Setor_Filtro = 6)
        btnTodos.Visible = (iint_Id_Setor_Filtro = 6)

        lblAtualizando.Visible = False

        Tsp_Setores_Tst_Qtde.Text = Format(dtgResultado.Rows.Count, "#,0.")

        ' Everything below, including hiding the helper columns, runs only when the result has
        ' rows.
        If dtgResultado.Rows.Count > 0 Then

            Oculta_Os_Filha()

            atualiza_Configuracao_Ordem_Coluna()

            If classPrincipal.usuario.perfil_menus = perfilUsuarioCOD Then

                ' Runs before the checks below, which test each row's DefaultCellStyle.BackColor
                ' against Color.Red.
                adicionaCorLinhaGrid()

                'Classes com prazo 0 destacar a linha e emitir alerta
                Dim Linhas_Alertar As Boolean = dtgResultado.Rows.OfType(Of DataGridViewRow)().Any(Function(row) CBool(Convert.ToString(row.Cells("Cód Class. Comer.").Value) = GetConfig("cod.class.falta.energ")) AndAlso
                            row.Cells("alerta").Value IsNot Nothing AndAlso
                            Not Convert.ToBoolean(row.Cells("alerta").Value))


                ' Linhas_Alertar needs only a row of the configured class whose alerta is false;
                ' this flag adds the red-background condition. GetConfig is read again for every
                ' row tested.
                Dim Possui_OS_Colorida As Boolean = dtgResultado.Rows.OfType(Of DataGridViewRow)().Any(Function(row) CBool(Convert.ToString(row.Cells("Cód Class. Comer.").Value) = GetConfig("cod.class.falta.energ")) AndAlso
                        row.DefaultCellStyle.BackColor = Color.Red AndAlso
                        row.Cells("alerta").Value IsNot Nothing AndAlso
                        Not Convert.ToBoolean(row.Cells("alerta").Value))

                toca_alerta_OS_FaltaEnergia(Linhas_Alertar, Possui_OS_Colorida)

                ' Marks every order of that class with alerta false in the table as alerted, not
                ' just the rows shown, so the next search no longer finds them. The grid keeps the
                ' values already loaded, so the dialog below still opens this time. Both sides of
                ' And are evaluated.
                If usuario.login <> "nss" And Linhas_Alertar Then
                    Dim sqlUpdate = "UPDATE `os` SET `alerta` = True " & _
                                    "WHERE `os`.`id_class_comercial` = '" + GetConfig("cod.class.falta.energ") + "' AND `alerta` = False;"

                    Executar(sqlUpdate, True, True)

                End If

                ' The lists below take every red row with alerta false, without the class test
                ' used for the flags, and they keep duplicates.
                If Possui_OS_Colorida Then

                    Dim Sql_Bairro As String = ""
                    Dim Lista_Rotas As New List(Of Integer)
                    Dim Lista_Seccionador As New List(Of Integer)
                    Dim Lista_Protocolos As New List(Of String)

                    'Protocolos
                    Dim Lista As List(Of String) = (From dgvRow As DataGridViewRow In dtgResultado.Rows
                                                  Where (dgvRow.DefaultCellStyle.BackColor = Color.Red AndAlso
                                                         dgvRow.Cells("alerta").Value IsNot Nothing AndAlso
                                                         Not Convert.ToBoolean(dgvRow.Cells("alerta").Value))
                                                  Select Convert.ToString(dgvRow.Cells("Protocolo").Value)).ToList


                    'Rotas
                    Lista_Rotas = (From dgvRow As DataGridViewRow In dtgResultado.Rows
                                  Where (dgvRow.DefaultCellStyle.BackColor = Color.Red AndAlso
                                         dgvRow.Cells("alerta").Value IsNot Nothing AndAlso
                                         Not Convert.ToBoolean(dgvRow.Cells("alerta").Value))
                                  Select If(IsDBNull(dgvRow.Cells("id_bairro").Value), 0, Convert.ToInt32(dgvRow.Cells("id_bairro").Value))).ToList

                    Lista_Seccionador = (From dgvRow As DataGridViewRow In dtgResultado.Rows
                              Where (dgvRow.DefaultCellStyle.BackColor = Color.Red AndAlso
                                     dgvRow.Cells("alerta").Value IsNot Nothing AndAlso
                                     Not Convert.ToBoolean(dgvRow.Cells("alerta").Value))
                              Select Convert.ToInt32(dgvRow.Cells("Id_Seccionador").Value)).ToList


                    ' Holds the Rota strings of the same rows; Lista_Rotas above holds their
                    ' id_bairro, with DBNull read as 0.
                    Dim Lista_Bairro As List(Of String) = (From dgvRow As DataGridViewRow In dtgResultado.Rows
                                                     Where (dgvRow.DefaultCellStyle.BackColor = Color.Red AndAlso
                                                            dgvRow.Cells("alerta").Value IsNot Nothing AndAlso
                                                            Not Convert.ToBoolean(dgvRow.Cells("alerta").Value))
                                                     Select Convert.ToString(dgvRow.Cells("Rota").Value)).ToList

                    ' Protocols are joined unquoted; each value in the other lists is wrapped in
                    ' single quotes.
                    Dim Lista_String As String = String.Join(", ", Lista.Select(Function(p) $"{p}"))
                    Dim Lista_String_Rotas As String = String.Join(", ", Lista_Rotas.Select(Function(b) $"'{b}'"))
                    Dim Lista_String_Seccionador As String = String.Join(", ", Lista_Seccionador.Select(Function(s) $"'{s}'"))

                    Dim newListaBairroStr As String = String.Join(", ", Lista_Bairro.Select(Function(r) $"'{r}'"))

                    ' {r} takes the Rota values, {b} the id_bairro values and {s} the
                    ' Id_Seccionador values. Example: two red rows with Rota "007" and "012",
                    ' id_bairro 5 and null, and Id_Seccionador 3 and 0 give {r} = '007', '012',
                    ' {b} = '5', '0' and {s} = '3', '0'.
                    Sql_Bairro = sql_Ucs_Vitais_Dados.Replace("{r}", newListaBairroStr).Replace("{b}", Lista_String_Rotas).Replace("{s}", Lista_String_Seccionador)

                    Dim Frm_Consumidor_Vital As New frmOrdemServico_Alerta_Consumidores_Vitais(Lista_String)

                    ' The consumer grid is filled before the dialog opens, and ShowDialog blocks
                    ' until it closes, so the columns below are hidden only afterwards.
                    FillDataGrid(Sql_Bairro, Frm_Consumidor_Vital.dgvConsumidores)

                    Frm_Consumidor_Vital.ShowDialog()

                End If

            End If

            ' All seven helper columns are selected by the query above, so these lookups find
            ' them.
            dtgResultado.Columns("alerta").Visible = False
            dtgResultado.Columns("id_bairro").Visible = False
            dtgResultado.Columns("Id_Seccionador").Visible = False

            dtgResultado.Columns("os_filha").Visible = False
            dtgResultado.Columns("os_mae").Visible = False
            dtgResultado.Columns("protocolo_mae").Visible = False
            dtgResultado.Columns("sub_mae").Visible = False

        End If

    End Sub
End Class
