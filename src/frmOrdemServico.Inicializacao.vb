' Sets up the service-order form and its first data load. The constructor prepares a grid image
' column and a one-item context menu. Load then reads the permission id whose description is
' 'COD', builds the filter menus and a current-month date range, and adds one toolbar button per
' sector. It also loads the user's saved column order and fills the search-column combo. Users
' with the COD profile get a background loop that re-runs Pesquisar every five minutes on the UI
' thread, controlled by the isRunning flag; everyone else gets a single Pesquisar call.
Imports System.Threading
Imports Modulos

Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    Protected WithEvents txtTotal As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Column names in the user's saved order; stays an empty list when GetConfiguracaoColunas
    ''' finds no row or an empty value.
    ''' </summary>
    Private OrdemColunas As New List(Of String)
    ''' <summary>
    ''' Shared between the UI thread and the refresh loop: InicarThread sets it, ParaThread clears
    ''' it, and ButtonPressThread reads it before each pass.
    ''' </summary>
    Dim isRunning As Boolean = False

    ''' <summary>
    ''' Configured in the constructor with the add-group image; it is not added to any grid in this
    ''' file.
    ''' </summary>
    Dim column_image_agrupar_os As New DataGridViewImageColumn
    Dim menu_os As New ContextMenuStrip
    ''' <summary>
    ''' The only item of menu_os; its Click is wired to Agrupar_OS_Click in the constructor.
    ''' </summary>
    Dim menu_os_agrupa_os As New ToolStripMenuItem("Agrupar OS's")
    Dim mouse_position_inicial As New Point

    ' Fixas
    Dim protocolo_mae As String = String.Empty
    Dim protocolo_sub_mae As String = String.Empty

    Dim image_os_mae As Image = My.Resources.clips16x16
    Dim image_os_vazio As Image = My.Resources.vazio16x16
    Dim image_add_group As Image = My.Resources.icon_plus_enabled_20x20
    Dim image_add_group_disabled As Image = My.Resources.icon_plus_disabled_20x20
    Dim image_remove_group As Image = My.Resources.icon_minus_enabled_20x20
    Dim image_accept_group As Image = My.Resources.icon_accept_enabled_20x20

    ''' <summary>
    ''' Field initializers run in declaration order, so the images above are already loaded when
    ''' these byte arrays are computed, once per form instance.
    ''' </summary>
    Dim bytesImageAdd As Byte() = ImageToByteArray(image_add_group)
    Dim bytesImageRemove As Byte() = ImageToByteArray(image_remove_group)
    Dim bytesImageAccept As Byte() = ImageToByteArray(image_accept_group)
    Dim bytesImageOsMae As Byte() = ImageToByteArray(image_os_mae)

    'SQL para filtrar chave
    Dim p8ColunasFiltroIntegrado As String() = New String() { _
        "`os`.`sequencia_os`",
        "`os`.`id`",
        "`os`.`nome`",
        "`os`.`data`",
        "`os`.`id_consumidor`",
        "`os`.`id_uc`",
        "`os`.`id_class_comercial`",
        "`os`.`descr_class_comercial`",
        "`os`.`ti`",
        "`os`.`solicitante`",
        "`os`.`descricao_motivo`",
        "CONCAT(LEFT(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 3), '.', SUBSTR(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 4, 2), '.', RIGHT(IFNULL(`uc_nova_ligacao`.`zlc`, `uc`.`zlc`), 6))",
        "IFNULL(`uc_nova_ligacao`.`numero_medidor`, `uc`.`numero_medidor`)",
        "IFNULL(`uc_nova_ligacao`.`rota`, `uc`.`rota`)",
        "IFNULL(`uc_nova_ligacao`.`sequencia`, `uc`.`sequencia`)",
        "IFNULL(`uc_nova_ligacao`.`uf`, `uc`.`uf`)",
        "IFNULL(`uc_nova_ligacao`.`cidade`, `uc`.`cidade`)",
        "IFNULL(`uc_nova_ligacao`.`bairro`, `uc`.`bairro`)",
        "IFNULL(`uc_nova_ligacao`.`endereco`, `uc`.`endereco`)",
        "IFNULL(`uc_nova_ligacao`.`numero`, `uc`.`numero`)",
        "IFNULL(`uc_nova_ligacao`.`complemento`, `uc`.`complemento`)",
        "IFNULL((SELECT `med`.`descricao_transformador` FROM " & strBD_Medicao & ".`medidor` `med` WHERE `med`.`id` = IFNULL(`uc_nova_ligacao`.`id_medidor`, `uc`.`id_medidor`)),'-')"
    }


    'Variáveis de configurações da tela
    Dim adicao_prazo_DoacaoMaterial As Integer = GetConfig("atendimento.30.01.AcrescimoPrazo488", 0, "", "")
    Dim id_perfil_menu_bloqueia_conclusao_os As Integer = GetConfig("os.bloqueio.conclusao.cod", -1, "", "")

    ''' <summary>
    ''' Stays 0 unless Load finds a COD-profile user, in which case it becomes 1 before the refresh
    ''' loop starts.
    ''' </summary>
    Dim iint_Id_Setor_Filtro As Integer = 0

    'Máscaras para pesquisa WHERE
    Dim istr_Filtro_Em_Abertas As String = " AND (`os`.data_conclusao IS NULL AND `os`.`data_reprovacao` IS NULL AND `os`.`data_cancelamento` IS NULL) "
    ''' <summary>
    ''' Each mask starts with " AND " so it can be appended directly after an existing WHERE clause,
    ''' and several masks can be chained by plain concatenation.
    ''' </summary>
    Dim istr_Filtro_Agendadas As String = " AND (`os`.`data_agendamento` IS NOT NULL) "
    Dim istr_Filtro_Com_Alocacao As String = " AND (`os`.`data_atend_alocacao` IS NOT NULL) "
    Dim istr_Filtro_Sem_Alocacao As String = " AND (`os`.`data_atend_alocacao` IS NULL) "
    Dim istr_Filtro_Com_Operacao As String = " AND (`os`.`data_atend_liberado_inicio` IS NOT NULL) "
    Dim istr_Filtro_Sem_Operacao As String = " AND (`os`.`data_atend_liberado_inicio` IS NULL) "
    Dim istr_Filtro_Concluidas As String = " AND (`os`.`data_conclusao` IS NOT NULL) "
    Dim istr_Filtro_Reprovadas As String = " AND (`os`.`data_reprovacao` IS NOT NULL) "
    Dim istr_Filtro_Canceladas As String = " AND (`os`.`data_cancelamento` IS NOT NULL) "
    ''' <summary>
    ''' Matches classification codes whose prefix is "30.", for example "30.01".
    ''' </summary>
    Dim istr_Filtro_Ordem_Servico As String = " AND `os`.`id_class_comercial` LIKE '30.%' "
    ''' <summary>
    ''' Both patterns are needed: because of the dot, '20.%' matches "20.5" but not "200.1", so the
    ''' "200." prefix needs its own LIKE.
    ''' </summary>
    Dim istr_Filtro_Reclamacao As String = " AND (`os`.`id_class_comercial` LIKE '20.%' OR `os`.`id_class_comercial` LIKE '200.%') "

    Dim lTodos As Boolean = False

    ''' <summary>
    ''' Returns the neighbourhood, the sectioning unit (0 when NULL, via COALESCE) and the route of
    ''' every UC flagged with aparelho_saude whose situacao is 'L' or 'C'. The LEFT JOIN keeps UCs
    ''' with no matching street and returns NULL for id_bairro.
    ''' </summary>
    Dim sql_Ucs_Vitais As String = "SELECT `logra_rua`.`id_bairro`, COALESCE(`uc`.`id_un_seccionador`, 0) `id_un_seccionador`, `uc`.`rota`" & vbNewLine &
                                   "FROM `uc`" & vbNewLine &
                                   "LEFT JOIN `logra_rua` ON `uc`.`id_endereco` = `logra_rua`.`id`" & vbNewLine &
                                   "WHERE `aparelho_saude` = 1 AND `uc`.`situacao` IN ('L', 'C');"
    ''' <summary>
    ''' Template whose {r}, {b} and {s} placeholders must be replaced with comma-separated route,
    ''' neighbourhood and sectioning-unit lists; each needs at least one value, because IN () is not
    ''' valid MySQL. The address skips parts equal to '0' or empty: endereco 'RUA A', numero '12',
    ''' lote '0', quadra '' yields "RUA A, N° 12. " before the neighbourhood, city and CEP. In MySQL
    ''' any NULL argument makes the whole CONCAT NULL.
    ''' </summary>
    Dim sql_Ucs_Vitais_Dados As String = " SELECT `consumidor`.`nome` AS `Nome`," & vbNewLine &
                                         "        `consumidor`.`telefone` AS `Telefone`," & vbNewLine &
                                         "        `consumidor`.`celular` AS `Celular`," & vbNewLine &
                                         "        `uc`.`zlc` AS `Unidade Consumidora`," & vbNewLine &
                                         "        CONCAT(`uc`.`endereco`, " & vbNewLine &
                                         "            IF(`uc`.`numero` NOT IN('0', ''), CONCAT(', N° ',   `uc`.`numero`), '' )," & vbNewLine &
                                         "            IF(`uc`.`lote`   NOT IN('0', ''), CONCAT(' - LT. ', `uc`.`lote`  ), '' )," & vbNewLine &
                                         "            IF(`uc`.`quadra` NOT IN('0', ''), CONCAT(' - QD. ', `uc`.`quadra`), '. ')," & vbNewLine &
                                         "            IF(`uc`.`bairro` NOT IN('.', ''), CONCAT(`uc`.`bairro`, ' - ')    , '' )," & vbNewLine &
                                         "            IF(`uc`.`cidade` NOT IN('0', ''), CONCAT(`uc`.`cidade`, ' - ')    , '' )," & vbNewLine &
                                         "            IF(`uc`.`uf`     NOT IN('0', ''), CONCAT(`uc`.`uf`, '.')          , '. ' )," & vbNewLine &
                                         "            'CEP ', `uc`.`cep`, '.') AS `Endereco`" & vbNewLine &
                                         " FROM `uc`" & vbNewLine &
                                         " LEFT JOIN `consumidor` ON `uc`.`id_consumidor` = `consumidor`.`id`" & vbNewLine &
                                         " LEFT JOIN `logra_rua` ON `uc`.`id_endereco`   =  `logra_rua`.`id`" & vbNewLine &
                                         " WHERE `uc`.`aparelho_saude` = 1 " & vbNewLine &
                                         "   AND `uc`.`situacao` NOT IN ('D', 'I')" & vbNewLine &
                                         "   AND (`uc`.`rota` IN ({r}) OR `logra_rua`.`id_bairro` IN ({b}) OR `uc`.`id_un_seccionador` IN ({s}))" & vbNewLine

    ''' <summary>
    ''' InitializeComponent must run first so the designer controls exist. The click handler is
    ''' attached only here, so it is registered once per instance.
    ''' </summary>
    Public Sub New()

        ' Esta chamada é exigida pelo Windows Form Designer.
        InitializeComponent()

        ' NECESSÁRIO PARA CONFIGURAR O GRID
        With column_image_agrupar_os
            .HeaderText = ""
            .Name = "cAgruparOS"
            .Image = image_add_group
            ' With NullValue set to Nothing, cells without a value show no image instead of the
            ' grid's default placeholder image.
            .DefaultCellStyle.NullValue = Nothing
        End With

        'Menu de agrupar
        menu_os.Items.Add(menu_os_agrupa_os)
        AddHandler menu_os_agrupa_os.Click, AddressOf Agrupar_OS_Click

    End Sub

    ''' <summary>
    ''' Brings the owner form back to the front before the form is disposed.
    ''' </summary>
    Private Sub frmOrdemServico_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If Me.Owner IsNot Nothing Then
            Me.Owner.BringToFront()
        End If
        Me.Dispose()
    End Sub

    Private Sub frmOrdemServico_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Uses the database server's date and time rather than the local clock, so every client
        ' gets the same default period.
        Dim data_e_hora As DateTime = GetDataHoraMySQL()
        Dim Rst As New ADODB.Recordset
        Dim sql As String = "SELECT `id_permissao` FROM `nss`.`permissao_menu` WHERE `descricao` = 'COD'"

        ' If the query fails or returns no row, perfilUsuarioCOD keeps whatever value it already
        ' had.
        If Consultar(sql, Rst, True, True) Then
            If Rst.RecordCount > 0 Then
                perfilUsuarioCOD = CInt(Rst.Fields("id_permissao").Value.ToString())
            End If
        End If
        If Rst.State = ADODB.ObjectStateEnum.adStateOpen Then Rst.Close()

        If Me.Owner IsNot Nothing Then
            Me.Icon = Me.Owner.Icon
        End If

        'chamar sub-rotina de montagem dos menus de filtro de dados
        MontaMenusFiltro()
        ' Keeps these dropdowns open after a click so several filter items can be toggled in one
        ' visit.
        mnuSolicitacaoServicos.DropDown.AutoClose = False
        mnuReclamacao.DropDown.AutoClose = False

        ' First and last day of the server's current month: a server date in February of a leap
        ' year gives the 1st to the 29th, because AddMonths(1) reaches March 1 and AddDays(-1)
        ' steps back one day.
        DateTimePicker1.Value = DateSerial(data_e_hora.Year, data_e_hora.Month, 1)
        DateTimePicker2.Value = DateTimePicker1.Value.AddMonths(1).AddDays(-1)

        Monta_Botoes_Tool_Strip()

        ' Must run before the first Pesquisar so OrdemColunas is already filled when results are
        ' shown.
        GetConfiguracaoColunas()

        Me.PreencheComboFiltro()

        ' COD-profile users get sector 1 and the periodic refresh loop, whose first pass searches
        ' immediately; other users get one search.
        If classPrincipal.usuario.perfil_menus = perfilUsuarioCOD Then
            iint_Id_Setor_Filtro = 1
            InicarThread()
        Else
            Pesquisar()
        End If

        txtCriterios.Focus()
        txtCriterios.SelectAll()

    End Sub

    ''' <summary>
    ''' The first item has an empty key, standing for every column, and is selected by default.
    ''' </summary>
    Private Sub PreencheComboFiltro()

        'limpa e carrega coluna de pesquisas
        cmbFiltro.Items.Clear()
        cmbFiltro.Items.Add(New clsMeuItemData("", "[TODAS AS COLUNAS]"))
        cmbFiltro.Items.Add(New clsMeuItemData("`os`.`sequencia_os`", "SEQUENCIA OS"))
        cmbFiltro.Items.Add(New clsMeuItemData("IFNULL(`uc_nova_ligacao`.`numero_medidor`, `uc`.`numero_medidor`)", "ID MEDIDOR"))

        cmbFiltro.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Adds one checkable button per row of setor_clas_comercial, with a separator between buttons
    ''' but none after the last. The sector id is carried in each button's ToolTipText.
    ''' </summary>
    Private Sub Monta_Botoes_Tool_Strip()
        Dim sqlStr As String = String.Empty
        Dim rstOS As New ADODB.Recordset
        Dim tsb As ToolStripButton
        Dim strChave As String = ""
        Dim IChave As Integer = 0

        Dim newFontStyle As New Font("Segoe UI Semibold", 9, FontStyle.Bold)

        Try
            sqlStr = "SELECT * FROM " & strBD_MelreLia & ".`setor_clas_comercial` ;"

            If Consultar(sqlStr, rstOS, True, True) Then
                With rstOS
                    If .State = ADODB.ObjectStateEnum.adStateOpen Then
                        Do While Not .EOF
                            strChave = IIf(IsDBNull(.Fields("descricao").Value) = True, "", .Fields("descricao").Value)
                            tsb = New ToolStripButton(strChave)
                            IChave = IIf(IsDBNull(.Fields("id").Value) = True, "", .Fields("id").Value)

                            With tsb
                                .DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                                .TextAlign = ContentAlignment.MiddleCenter
                                .TextDirection = ToolStripTextDirection.Horizontal
                                .TextImageRelation = TextImageRelation.ImageBeforeText

                                .Text = strChave
                                .ToolTipText = IChave
                                .Checked = False
                                .CheckOnClick = True
                                .Font = newFontStyle
                            End With
                            ' Passes the recordset, still on the current row, so the button is
                            ' built from that row's "imagem" field before MoveNext advances it.
                            Get_ToolStripButton_RecordSet(rstOS, tsb, "imagem")

                            AddHandler tsb.Click, AddressOf toolStripButton_Click

                            Tsp_Setores.Items.Add(tsb)

                            .MoveNext()

                            ' Checked after MoveNext, so a separator is added only when another
                            ' button will follow.
                            If Not .EOF Then
                                Me.Tsp_Setores.Items.Add(New ToolStripSeparator())
                            End If
                        Loop
                        .Close()
                    End If
                End With
            Else
                MessageBox.Show("Ocorreu um erro ao consultar o setor especificado!", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            MessageBox.Show("Erro na consulta" & vbCrLf & ex.Message, strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Runs on success and on failure, so the recordset is closed even if building a button
            ' throws.
            If rstOS IsNot Nothing AndAlso rstOS.State = ADODB.ObjectStateEnum.adStateOpen Then rstOS.Close()
            rstOS = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Loads the user's saved column order as a comma-separated list. A single leading comma is
    ''' removed, so ",a,b" becomes ["a","b"]; other empty entries, as in "a,,b", stay in the list as
    ''' empty strings.
    ''' </summary>
    Private Sub GetConfiguracaoColunas()

        Dim sql As String = "SELECT `ordem_colunas` FROM `config_user_grid_columns_order` WHERE `id_usuario` = " & classPrincipal.usuario.id & ";"
        Dim rst As New ADODB.Recordset

        If Consultar(sql, rst, True, True) Then

            ' A non-zero RecordCount converts to True, so any returned row proceeds.
            If rst.RecordCount Then
                Dim ordemColunasTexto As String = rst.Fields("ordem_colunas").Value.ToString()
                If ordemColunasTexto.Length > 0 Then
                    If ordemColunasTexto.Substring(0, 1) = "," Then
                        ordemColunasTexto = rst.Fields("ordem_colunas").Value.ToString().Substring(1)
                    End If

                    Me.OrdemColunas = ordemColunasTexto.ToString().Split(","c).ToList()
                End If
            End If
        End If
        If rst.State = ADODB.ObjectStateEnum.adStateOpen Then rst.Close()
    End Sub

    ''' <summary>
    ''' The isRunning guard ensures a second call cannot start another loop while one is active.
    ''' </summary>
    Private Sub InicarThread()
        If Not isRunning Then
            isRunning = True
            buttonThread = New Thread(AddressOf ButtonPressThread)
            buttonThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Clears the flag and waits for the loop to end. The loop reads the flag only after its sleep
    ''' finishes, so Join can wait up to five minutes.
    ''' </summary>
    Private Sub ParaThread()
        isRunning = False
        If buttonThread IsNot Nothing Then
            If buttonThread.IsAlive Then
                buttonThread.Join()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Invoke runs Pesquisar on the UI thread and blocks until it returns. The five-minute sleep
    ''' then starts, so the interval is measured from the end of one search to the start of the
    ''' next.
    ''' </summary>
    Private Sub ButtonPressThread()
        While isRunning
            Me.Invoke(Sub()
                          Pesquisar()
                      End Sub)
            Thread.Sleep(TimeSpan.FromMinutes(5))
        End While
    End Sub

    ''' <summary>
    ''' Puts focus back in the search box each time the form is activated.
    ''' </summary>
    Private Sub frmPesquisaSimples_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        txtCriterios.Select()
    End Sub

End Class
