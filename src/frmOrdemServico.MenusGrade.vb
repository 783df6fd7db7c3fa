' Drives the service-order result grid dtgResultado: its context-menu items, cell clicks and
' double clicks read the Protocolo and S cells of the current row and open the matching detail,
' schedule, project, cancellation or vehicle-movement form. Filter dropdowns are filled from
' `classificacao_comercial`, and per-order vehicle submenus from `movto_veiculo` queries. Changing
' a filter or finishing a grouping reruns the search: the COD profile aborts and restarts
' buttonThread, and other profiles call Pesquisar. Grouping state is held only in the image
' column; cell images are compared byte for byte with stored arrays, and EncerrarAgrupamento
' writes the marked rows under protocolo_mae and protocolo_sub_mae.
Imports System.IO
Imports System.Media
Imports System.Threading
Imports System.Net.Mail
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Modulos.classPrincipal
Imports GemBox
Imports Modulos
Imports Apoio.UI

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs sql_Ucs_Vitais, collects the distinct id_un_seccionador values, hides the alerta column
    ''' and paints red every grid row whose Id_Seccionador is one of those ids. If the query fails
    ''' or returns no rows, nothing changes, not even the visibility of alerta.
    ''' </summary>
    Private Sub adicionaCorLinhaGrid()
        Dim rs_os_multipla As New ADODB.Recordset
        Dim sql_select As String

        sql_select = sql_Ucs_Vitais

        If Consultar(sql_select, rs_os_multipla) Then
            If rs_os_multipla.RecordCount <> 0 Then

                ' OleDbDataAdapter cannot read this Recordset (it is no COM ADO object), so the rows are copied.
                Dim dt As DataTable = Convert_Record_Set_To_DataTable(rs_os_multipla)

                ' Convert.ToInt64 requires the column to be a non-null integer in every
                ' row.
                Dim array_id_un_seccionador = (From row In dt Select Convert.ToInt64(row("id_un_seccionador"))).Distinct


                dtgResultado.Columns("alerta").Visible = False

                ' A row matches when its Id_Seccionador equals a collected id. With ids {15, 42},
                ' rows 15 and 42 turn red. The other rows are not reset and keep whatever color
                ' they already had.
                For Each linha In (From linhaGrid As DataGridViewRow In dtgResultado.Rows Where array_id_un_seccionador.Contains(linhaGrid.Cells("Id_Seccionador").Value)).Select(Of DataGridViewRow)(Function(l) l) ' Show only id_un_seccionador in array_id_un_seccionador

                    linha.DefaultCellStyle.BackColor = Drawing.Color.Red
                Next

            End If
        End If

    End Sub
    ''' <summary>
    ''' Nothing happens unless disparaalerta is true; urgente swaps the normal alert resource for
    ''' the urgent one. The resource stream is read into a byte array and wrapped in a MemoryStream
    ''' for SoundPlayer. Play does not wait, so the method returns while the sound is still playing.
    ''' </summary>
    Private Sub toca_alerta_OS_FaltaEnergia(disparaalerta As Boolean, urgente As Boolean)
        If disparaalerta Then

            Dim arquivo_wav = My.Resources.alerta_os
            If urgente Then
                arquivo_wav = My.Resources.alerta_urgente
            End If

            ' --- converte unmanagestream para byte[]
            Dim bytes As Byte() = New Byte(arquivo_wav.Length - 1) {}
            'readind from unmanaged stream to byte[] array
            arquivo_wav.Read(bytes, 0, arquivo_wav.Length)
            ' ---- agora converte byte[] para MemoryStream
            Dim eStream As New MemoryStream(bytes)
            '----- o SoundPlayer recebe o áudio como stream
            Dim waveplayer As New SoundPlayer(eStream)
            ' --- faz o Wave tocar
            waveplayer.Play()
        End If
    End Sub
    ''' <summary>
    ''' Stores the user's column order from OrdemColunas as one comma-separated string, keyed by
    ''' usuario.id. The code runs an INSERT when the SELECT finds no row for the user and an UPDATE
    ''' otherwise. An empty list returns before any SQL, and a failed SELECT runs neither statement.
    ''' </summary>
    Private Sub atualiza_Configuracao_Ordem_Coluna()
        Dim select_sql As String = "SELECT `ordem_colunas` FROM `config_user_grid_columns_order` WHERE `id_usuario` = " & usuario.id & ";"
        Dim rs As New ADODB.Recordset

        If OrdemColunas.Count = 0 Then Return

        Dim coluna As String = ""
        coluna = String.Join(",", OrdemColunas)

        ' A leading comma comes from an empty first element: {"", "Protocolo", "S"} joins to
        ' ",Protocolo,S" and is stored as "Protocolo,S". Only one leading comma is removed.
        If coluna.Substring(0, 1) = "," Then
            coluna = coluna.Substring(1)
        End If
        ' Backslashes and single quotes are doubled so the text stays inside the quoted SQL
        ' literal; a name such as O'Neil is written as O''Neil.
        Dim colunaSql As String = coluna.Replace("\", "\\").Replace("'", "''")
        Dim update As String = "UPDATE `config_user_grid_columns_order` SET `ordem_colunas` = '" & colunaSql & "' WHERE `id_usuario` = " & usuario.id & ";"
        Dim insert As String = "INSERT INTO `config_user_grid_columns_order` (`ordem_colunas`, `id_usuario`) VALUES ('" & colunaSql & "', " & usuario.id & ");"
        If Consultar(select_sql, rs) Then
            If rs.RecordCount = 0 Then
                Call Executar(insert)
            Else
                Call Executar(update)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Acts only when exactly one row is selected, and takes its values from CurrentRow. The
    ''' schedule form is shown modeless with this form as owner.
    ''' </summary>
    Private Sub AgendarExecuçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgendarExecuçãoToolStripMenuItem.Click
        If dtgResultado.SelectedRows.Count = 1 Then

            Dim protocolo As Int64
            Dim sub_protocolo As Integer


            protocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            sub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value


            Dim frm As New MelreLia.frmOrdemServicoAgenda(protocolo, sub_protocolo)

            frm.Show(Me)
        End If

    End Sub

    ''' <summary>
    ''' Picking the consumer filter reruns the search. For the COD profile, the running buttonThread
    ''' is aborted, isRunning is cleared and InicarThread starts a fresh run; other profiles call
    ''' Pesquisar directly. The handlers below use the same pattern.
    ''' </summary>
    Private Sub mnuConsumidor_Click(sender As Object, e As EventArgs) Handles mnuConsumidor.Click
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If
    End Sub
    Private Sub mnuReclamante_Click(sender As Object, e As EventArgs) Handles mnuReclamante.Click
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If
    End Sub
    ''' <summary>
    ''' MontaMenusFiltro attaches this handler to the Fechar Menu item at the end of the Solicitação
    ''' de Serviços dropdown.
    ''' </summary>
    Private Sub FecharSubMenuSolServ(ByVal sender As Object, ByVal e As EventArgs)
        mnuSolicitacaoServicos.DropDown.Close()
    End Sub
    ''' <summary>
    ''' Same role for the Fechar Menu item at the end of the Reclamação dropdown.
    ''' </summary>
    Private Sub FecharSubMenuReclamacao(ByVal sender As Object, ByVal e As EventArgs)
        mnuReclamacao.DropDown.Close()
    End Sub
    ''' <summary>
    ''' Rebuilds the DesalocarPlantão submenu with one item per vehicle movement linked to the
    ''' current order that has no arrival time and is not cancelled. Item text is id_movto_veiculo
    ''' and indicativo joined by " - ", for example "512 - VTR07", and every item calls
    ''' PesquisaMovtoVeiculos.
    ''' </summary>
    Private Sub MontaMenusAtendimento_Desalocacao()
        If dtgResultado.Rows.Count > 0 Then
            Dim sqlMon As String
            Dim rsMon As New ADODB.Recordset

            Dim intProtocolo As Int64
            Dim intSub_protocolo As Integer

            intProtocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            intSub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value

            sqlMon = ""
            sqlMon &= " SELECT `os`.`id_movto_veiculo`, " & vbNewLine
            sqlMon &= "        `indicativo`, " & vbNewLine
            sqlMon &= "        `hora_saida`  " & vbNewLine
            sqlMon &= " FROM `" & strBD_Veiculos & "`.`movto_veiculo` `m`, " & vbNewLine
            sqlMon &= "      `" & strBD_Veiculos & "`.`movto_veiculo_os` `os` " & vbNewLine
            sqlMon &= " WHERE `m`.`id` = `os`.`id_movto_veiculo` " & vbNewLine
            sqlMon &= "   AND `os`.`protocolo` = " & intProtocolo & " " & vbNewLine
            sqlMon &= "   AND `os`.`sub_protocolo` = " & intSub_protocolo & " " & vbNewLine
            sqlMon &= "   AND ISNULL(`m`.`hora_chegada`) " & vbNewLine
            sqlMon &= "   AND ISNULL(`m`.`data_cancelamento`) "

            ' The submenu is cleared before the query, so a failed query or an order with no open
            ' movement leaves it empty rather than showing the previous order's entries.
            DesalocarPlantãoToolStripMenuItem.DropDownItems.Clear()

            With rsMon
                If Consultar(sqlMon, rsMon) Then
                    While Not .EOF
                        Dim itemMenu As New ToolStripMenuItem(.Fields("id_movto_veiculo").Value.ToString & " - " & .Fields("indicativo").Value.ToString)
                        AddHandler itemMenu.Click, AddressOf PesquisaMovtoVeiculos
                        DesalocarPlantãoToolStripMenuItem.DropDownItems.Add(itemMenu)
                        .MoveNext()
                    End While
                End If
            End With

            'fECHAR rs
            If rsMon.State = ADODB.ObjectStateEnum.adStateOpen Then rsMon.Close()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the VincularODIODD submenu for the current order from every non-cancelled linked
    ''' movement, whether or not it has arrived, ordered by movement id.
    ''' </summary>
    Private Sub MontaMenusAtendimento_Vincular_ODI_ODD()
        If dtgResultado.Rows.Count > 0 Then
            Dim sqlMon As String = ""
            Dim rsMon As New ADODB.Recordset

            Dim intProtocolo As Int64
            Dim intSub_protocolo As Integer

            intProtocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            intSub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value

            ' A non-zero id_ordem appends the order and sub-order to the text. Movement 512 with
            ' ordem 33 and subordem 1 shows "512 - VTR07 - ORDEM: 33 - SUB: 1", and a null or zero
            ' id_ordem shows just "512 - VTR07".
            sqlMon &= " SELECT CONCAT(`movto_veiculo_os`.`id_movto_veiculo`, ' - ', `indicativo`, IF(COALESCE(`id_ordem`, 0) <> 0, CONCAT(' - ORDEM: ', `ordem`, ' - SUB: ', `subordem`), '')) AS `descricao` " & vbNewLine
            sqlMon &= " FROM `" & strBD_Veiculos & "`.`movto_veiculo` " & vbNewLine
            sqlMon &= " LEFT JOIN `" & strBD_Veiculos & "`.`movto_veiculo_os` ON `movto_veiculo`.`id` = `movto_veiculo_os`.`id_movto_veiculo` " & vbNewLine
            ' With this IS NOT NULL test the LEFT JOIN keeps only movements that have a link row,
            ' the same as an inner join.
            sqlMon &= " WHERE `movto_veiculo_os`.`id` IS NOT NULL " & vbNewLine
            sqlMon &= "   AND `movto_veiculo_os`.`protocolo` = '" & intProtocolo & "' " & vbNewLine
            sqlMon &= "   AND `movto_veiculo_os`.`sub_protocolo` = '" & intSub_protocolo & "' " & vbNewLine
            sqlMon &= "   AND ISNULL(`movto_veiculo`.`data_cancelamento`) " & vbNewLine
            sqlMon &= " ORDER BY `movto_veiculo_os`.`id_movto_veiculo`" & vbNewLine

            VincularODIODDToolStripMenuItem.DropDownItems.Clear()

            With rsMon
                If Consultar(sqlMon, rsMon) Then
                    While Not .EOF
                        Dim itemMenu As New ToolStripMenuItem(.Fields("descricao").Value.ToString)
                        AddHandler itemMenu.Click, AddressOf PesquisaMovtoVeiculos
                        VincularODIODDToolStripMenuItem.DropDownItems.Add(itemMenu)
                        .MoveNext()
                    End While
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Fills the two filter dropdowns from `classificacao_comercial`. Every item starts checked,
    ''' toggles on click and reruns the search through ProcessarClickMenuDinamico. Each list ends
    ''' with a separator and a Fechar Menu item. Nothing is cleared first, so a second call appends
    ''' a second set.
    ''' </summary>
    Private Sub MontaMenusFiltro()
        Dim sqlMon As String = ""
        Dim rsMon As New ADODB.Recordset

        sqlMon = "SELECT `id`, `descricao` "
        sqlMon &= "FROM `classificacao_comercial` "
        ' Prefix test on the id text: "30.01" and "200.5" go to Solicitação de Serviços, while
        ' "3.01" and "20.08" do not.
        sqlMon &= "WHERE (LEFT(`id`, 3) = '30.' OR LEFT(`id`, 4) = '200.') "
        sqlMon &= "ORDER BY `id` "

        With rsMon
            If Consultar(sqlMon, rsMon) Then
                While Not .EOF
                    Dim itemMenu As New ToolStripMenuItem(.Fields("id").Value.ToString & " - " & .Fields("descricao").Value.ToString)
                    AddHandler itemMenu.Click, AddressOf ProcessarClickMenuDinamico
                    itemMenu.Checked = True
                    itemMenu.CheckOnClick = True
                    Me.mnuSolicitacaoServicos.DropDownItems.Add(itemMenu)
                    .MoveNext()
                End While
            End If

        End With

        'fECHAR rs
        If rsMon.State = ADODB.ObjectStateEnum.adStateOpen Then rsMon.Close()

        ' adicionando separador e botão 'Fechar Menu'
        Call mnuSolicitacaoServicos.DropDownItems.Add(New ToolStripSeparator())
        Dim itemMenuFechar As New ToolStripMenuItem("Fechar Menu")
        AddHandler itemMenuFechar.Click, AddressOf FecharSubMenuSolServ
        Call mnuSolicitacaoServicos.DropDownItems.Add(itemMenuFechar)

        ' The recordset closed above is reused for the Reclamação list, which takes the ids
        ' starting with "20.".
        sqlMon = "SELECT `id`, `descricao` "
        sqlMon &= "FROM `classificacao_comercial` "
        sqlMon &= "WHERE LEFT(`id`, 3) = '20.' "
        sqlMon &= "ORDER BY `id` "

        With rsMon
            If Consultar(sqlMon, rsMon) Then
                While Not .EOF
                    Dim itemMenu As New ToolStripMenuItem(.Fields("id").Value.ToString & " - " & .Fields("descricao").Value.ToString)
                    AddHandler itemMenu.Click, AddressOf ProcessarClickMenuDinamico
                    itemMenu.Checked = True
                    itemMenu.CheckOnClick = True
                    Me.mnuReclamacao.DropDownItems.Add(itemMenu)
                    .MoveNext()
                End While
            End If

        End With

        'fECHAR rs
        If rsMon.State = ADODB.ObjectStateEnum.adStateOpen Then rsMon.Close()

        ' adicionando separador e botão 'Fechar Menu'
        Call mnuReclamacao.DropDownItems.Add(New ToolStripSeparator())
        Dim itemMenuFechar2 As New ToolStripMenuItem("Fechar Menu")
        AddHandler itemMenuFechar2.Click, AddressOf FecharSubMenuReclamacao
        Call mnuReclamacao.DropDownItems.Add(itemMenuFechar2)
    End Sub
    ''' <summary>
    ''' Shared click handler for every dynamic filter item, so any filter toggle reruns the search
    ''' once.
    ''' </summary>
    Private Sub ProcessarClickMenuDinamico(ByVal sender As Object, ByVal e As EventArgs)
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If
    End Sub
    ''' <summary>
    ''' Checks every item whose text starts with "30." or "200.", which covers all the
    ''' classification items built by MontaMenusFiltro, and then reruns the search once after all
    ''' the changes. Separators are skipped before their Text is read.
    ''' </summary>
    Private Sub mnuSolServCheckAll_Click(sender As Object, e As EventArgs) Handles mnuSolServCheckAll.Click
        For Each excompl In mnuSolicitacaoServicos.DropDownItems
            If Not TypeOf excompl Is ToolStripSeparator Then
                ' Strings.Left returns the whole text when it is shorter than the count, so
                ' "Fechar Menu" fails both tests and keeps its state.
                If Strings.Left(excompl.Text, 3) = "30." Or Strings.Left(excompl.Text, 4) = "200." Then
                    excompl.Checked = True
                End If
            End If
        Next

        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the check-all handler: it unchecks the same "30." and "200." items, then reruns
    ''' the search once.
    ''' </summary>
    Private Sub mnuSolServCheckNone_Click(sender As Object, e As EventArgs) Handles mnuSolServCheckNone.Click
        For Each excompl In mnuSolicitacaoServicos.DropDownItems
            If Not TypeOf excompl Is ToolStripSeparator Then
                If Strings.Left(excompl.Text, 3) = "30." Or Strings.Left(excompl.Text, 4) = "200." Then
                    excompl.Checked = False
                End If
            End If
        Next

        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If
    End Sub

    ''' <summary>
    ''' Closes the open Solicitação de Serviços dropdown as soon as the pointer reaches Origem
    ''' Solicitação, so the two lists are not shown together.
    ''' </summary>
    Private Sub mnuOrigemSolicitacao_MouseEnter(sender As Object, e As EventArgs) Handles mnuOrigemSolicitacao.MouseEnter
        If mnuSolicitacaoServicos.DropDown.Visible Then
            mnuSolicitacaoServicos.DropDown.Close()
        End If
    End Sub

    ''' <summary>
    ''' Sends the single selected order to project through a modal frmOrdemServicoProjeto. A
    ''' sub-order (non-zero id_sub_parent) is refused, and so is an order that still has sub-orders
    ''' with neither a conclusion nor a reproval date.
    ''' </summary>
    Private Sub EnviarToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnviarToolStripMenuItem.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Int64
            Dim sub_protocolo As Integer
            Dim cod_cons As Integer
            Dim cod_uc As Integer
            Dim sub_parent_id As Object

            protocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            sub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value
            ' IIf evaluates both branches. An empty cell gives 0, and otherwise the text is
            ' converted on assignment, so "1234" becomes 1234.
            cod_uc = IIf(String.IsNullOrEmpty(dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString()), 0, dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString)
            cod_cons = IIf(String.IsNullOrEmpty(dtgResultado.Item("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString()), 0, dtgResultado.Item("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString)

            sub_parent_id = classPrincipal.GetValorCampoTabela("`id_sub_parent`", "`os`", "`id` = '" & protocolo & "' AND `id_sub` = '" & sub_protocolo & "'")

            If sub_parent_id <> 0 Then
                MessageBox.Show("Não é possível enviar essa OS (Ordem de Serviço) para projeto, favor concluir como Reprovada, e enviar a OS (Ordem de Serviço) principal para projeto", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Else
                ' Yields True when at least one row has this protocol, id_sub_parent equal to the
                ' current S and both dates null. Two such pending sub-orders give True and the
                ' warning below.
                Dim possuiOsSubPendente As Object = classPrincipal.GetValorCampoTabela("IF(COUNT(`sequencia_os`) > 0, True, False)", "`os`", "`id` = '" & protocolo & "' AND `id_sub_parent` = '" & sub_protocolo & "' AND `data_conclusao` IS NULL AND `data_reprovacao` IS NULL ")

                If possuiOsSubPendente Then
                    MessageBox.Show("Não é possível enviar essa OS (Ordem de Serviço) para projeto, pois existe uma OS (Ordem de Serviço) vinculada que está em aberto ou encerrada como aprovada. Favor efetuar o estorno, encerrar devidamente e posteriormente enviar essa OS (Ordem de Serviço) para Projeto.", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else
                    Dim frm As New frmOrdemServicoProjeto(protocolo, sub_protocolo, Me)
                    frm.ShowDialog(Me)
                End If
            End If
        End If

    End Sub



    ''' <summary>
    ''' Cancels the single selected order through a modal frmOrdemServicoCancelamento. A mother
    ''' order (os_mae = 1) is refused first, because the orders grouped under it must be ungrouped
    ''' before it can be cancelled.
    ''' </summary>
    Private Sub tspCancelamentoOS_Click(sender As Object, e As EventArgs) Handles tspCancelamentoOS.Click
        If dtgResultado.SelectedRows.Count = 1 Then

            If dtgResultado.Item("os_mae", dtgResultado.CurrentRow.Index).Value = 1 Then
                MessageBox.Show("Não é possível cancelar OS's mãe, para continuar desagrupe as OS's agrupadas a esta!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            Dim protocolo As Int64
            Dim sub_protocolo As Integer
            Dim cod_cons As Integer
            Dim cod_uc As Integer


            protocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            sub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value
            ' Empty consumer or UC cells are passed to the cancellation form as 0.
            cod_cons = IIf(String.IsNullOrEmpty(dtgResultado.Item("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString()), 0, dtgResultado.Item("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString)
            cod_uc = IIf(String.IsNullOrEmpty(dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString()), 0, dtgResultado.Item("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString)

            Dim frm As New frmOrdemServicoCancelamento(Me, protocolo, sub_protocolo, cod_cons, cod_uc)
            frm.ShowDialog(Me)
        End If
    End Sub




    ''' <summary>
    ''' Opens the vehicle and staff movement form for the current row as a modal dialog.
    ''' </summary>
    Private Sub MovtoDeVeículosEColaboradoresToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles MovtoDeVeículosEColaboradoresToolStripMenuItem.Click
        Dim protocolo As Int64 = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
        Dim subprotocolo As Integer = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value
        Dim frm As New frmOrdemServicoConsMovto(protocolo, subprotocolo)
        frm.ShowDialog(Me)

    End Sub


    ''' <summary>
    ''' Handles clicks on the grouping image column when exactly one row is selected; header cells,
    ''' which have index -1, are ignored. The add image becomes the remove image, marking the row
    ''' for the group, and the remove image turns back into add. The mother image opens
    ''' frmOrdemServicoAgrupaOS, and the accept image saves the group and reruns the search.
    ''' </summary>
    Private Sub dtgResultado_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgResultado.CellClick
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub

        If dtgResultado.SelectedRows.Count = 1 Then
            If dtgResultado.Columns(e.ColumnIndex).Name = column_image_agrupar_os.Name Then

                ' Images are told apart by their converted bytes, compared with the bytesImageAdd,
                ' bytesImageRemove, bytesImageOsMae and bytesImageAccept arrays, not by object
                ' reference.
                Dim img_cell As Image = CType(dtgResultado.Item(column_image_agrupar_os.Name, e.RowIndex).Value, Image)
                Dim bytes As Byte() = ImageToByteArray(img_cell)

                If ByteArrayEquals(bytes, bytesImageAdd) Then
                    dtgResultado.Item(column_image_agrupar_os.Name, e.RowIndex).Value = image_remove_group
                ElseIf ByteArrayEquals(bytes, bytesImageRemove) Then
                    dtgResultado.Item(column_image_agrupar_os.Name, e.RowIndex).Value = image_add_group
                ElseIf ByteArrayEquals(bytes, bytesImageOsMae) Then
                    Dim frmos = New frmOrdemServicoAgrupaOS(dtgResultado.Item("Protocolo", e.RowIndex).Value, dtgResultado.Item("S", e.RowIndex).Value)
                    frmos.ShowDialog()

                ElseIf ByteArrayEquals(bytes, bytesImageAccept) Then

                    EncerrarAgrupamento()
                    ' The mother keys are cleared only after EncerrarAgrupamento, because its SQL
                    ' is built from them.
                    protocolo_mae = ""
                    protocolo_sub_mae = ""


                    If usuario.perfil_menus = perfilUsuarioCOD Then
                        buttonThread.Abort()
                        isRunning = False
                        InicarThread()
                    Else
                        Pesquisar()
                    End If
                End If

            Else

            End If

        End If
    End Sub




    ''' <summary>
    ''' Replaces the stored grouping of the current mother. All its rows are deleted first, then one
    ''' row is inserted for each visible grid row showing the remove image. Hidden rows are skipped
    ''' even when marked, and with nothing marked the mother ends with no grouped orders.
    ''' </summary>
    Private Sub EncerrarAgrupamento()

        Dim sqlDelete As String = "DELETE FROM `ordem_servico_agrupamento` WHERE `protocolo_mae` = '" & protocolo_mae & "' AND `sub_mae` = '" & protocolo_sub_mae & "'"
        ' Template whose {PROTOCOLO} and {PROTOCOLO_SUB} placeholders are filled per row. With
        ' mother 1000/0 and marked rows 1001/0 and 1002/1, the delete is followed by two inserts,
        ' for 1001/0 and 1002/1.
        Dim sqlInsert As String = "INSERT `ordem_servico_agrupamento` SET `protocolo_mae` = '" & protocolo_mae & "', `sub_mae` = '" & protocolo_sub_mae & "', `protocolo_agrupado` = '{PROTOCOLO}', `sub_agrupado` = '{PROTOCOLO_SUB}';"


        ' The delete must come before the inserts. Otherwise rows grouped earlier would remain
        ' next to the new ones.
        Executar(sqlDelete)
        For Each linha_grid As DataGridViewRow In dtgResultado.Rows
            If linha_grid.Visible Then
                Dim imgCel As Image = linha_grid.Cells(column_image_agrupar_os.Name).Value
                Dim bytes As Byte() = ImageToByteArray(imgCel)
                Dim protocolo As String = linha_grid.Cells("Protocolo").Value
                Dim protocolo_sub As String = linha_grid.Cells("S").Value

                If ByteArrayEquals(bytes, bytesImageRemove) Then

                    Dim sqlInsertLinha As String = sqlInsert.Replace("{PROTOCOLO}", protocolo).Replace("{PROTOCOLO_SUB}", protocolo_sub)
                    Executar(sqlInsertLinha)
                End If


            End If
        Next

    End Sub
    ''' <summary>
    ''' ImageConverter turns the image into its byte-array form, which is the value the image
    ''' comparisons use.
    ''' </summary>
    Private Function ImageToByteArray(image As Image) As Byte()
        Dim converter As New ImageConverter()
        Return DirectCast(converter.ConvertTo(image, GetType(Byte())), Byte())
    End Function
    ''' <summary>
    ''' Compares length first and then element by element, stopping at the first difference. {1,2,3}
    ''' and {1,2,4} differ at index 2 and give False, arrays of different length give False at once,
    ''' and two empty arrays give True.
    ''' </summary>
    Private Function ByteArrayEquals(array1 As Byte(), array2 As Byte()) As Boolean
        If Not array1.Length = array2.Length Then
            Return False
        Else

            For i As Integer = 0 To array1.Length - 1
                If Not array1(i) = array2(i) Then
                    Return False
                End If
            Next

        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the view form for the single selected order. When the first five characters of Cód
    ''' Class. Comer. are "20.08", as in "20.08.1", the electrical-damage view opens instead of the
    ''' generic one.
    ''' </summary>
    Private Sub dtgResultado_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles dtgResultado.CellDoubleClick

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Int64
            Dim sub_protocolo As Integer
            Dim codClassOs As String

            protocolo = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            sub_protocolo = dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value
            codClassOs = Strings.Left(dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString(), 5)

            If codClassOs <> "20.08" Then
                Dim frm As New frmOrdemServicoVisualizacao(protocolo, sub_protocolo)
                frm.ShowDialog(Me)
            Else
                Dim frm As New frmOrdemServicoVisualizacaoDanoEletrico(protocolo, sub_protocolo)
                frm.ShowDialog(Me)
            End If

        End If

    End Sub



End Class
