' Drives the order-of-service grid's context menus, toolbar buttons and status filter toggles.
' Most menu handlers act only when exactly one row is selected. They read that row's "Protocolo"
' and "S" cells and open a detail form with them. The filter CheckedChanged handlers keep groups
' of toggles mutually exclusive, and a shared Click handler re-runs the search only when the
' clicked filter ends up checked. Every search re-run here takes one of two routes: for users
' whose perfil_menus equals perfilUsuarioCOD, buttonThread is aborted, isRunning is reset and
' InicarThread is called; all other users go straight to Pesquisar.
Imports ADODB
Imports MelreLia.Modulos.classPrincipal
Imports MelreLia.Modulos.naoAlterarBancos
Imports MelreLia.Modulos.classMySQL
Imports MelreLia.Cadastro.UI.frmPrincipal
Imports MelreLia.Modulos.classGlobal
Imports MelreLia.Modulos.classConverte
Imports MelreLia.Modulos.classEspelhoImpressao
Imports MelreLia.Modulos.classBarTender
Imports System.Linq
Imports GemBox.Spreadsheet
Imports System.Windows.Forms.DataVisualization
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Threading


Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Opens the vehicle-movement info form for the current row, along with a parenthesized
    ''' protocol list that groups rows sharing the same "Seccionador".
    ''' </summary>
    Private Sub InformaçõesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InformaçõesToolStripMenuItem.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)
            ' The classification code is passed on unchanged and also decides which rows join the
            ' protocol list below.
            Dim classificacao As String = dtgResultado("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value

            Dim listaProtocolos As String = ""

            ' An empty or "0" Seccionador means the row is not grouped, so the list holds only its
            ' own protocol, unquoted, e.g. "( 12345 )".
            If dtgResultado("Seccionador", dtgResultado.CurrentRow.Index).Value.ToString = "" _
                Or dtgResultado("Seccionador", dtgResultado.CurrentRow.Index).Value.ToString = "0" Then
                listaProtocolos = "( " & dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value.ToString & " )"
            Else

                For Each item As DataGridViewRow In dtgResultado.Rows
                    ' A row joins the list only if it has the current row's Seccionador and
                    ' classification code, and that code is "200.01". So if the current row is not
                    ' "200.01", nothing matches and the single-protocol fallback below applies.
                    If CBool(item.Cells("Seccionador").Value.ToString = dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value And
                             item.Cells("Cód Class. Comer.").Value.ToString = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value And
                             item.Cells("Cód Class. Comer.").Value.ToString = "200.01") Then
                        ' Grouped protocols are quoted and comma-terminated, e.g. two matches 101
                        ' and 102 build "'101', '102', ".
                        listaProtocolos &= "'" & item.Cells("Protocolo").Value.ToString & "', "
                    End If
                Next

                If listaProtocolos = "" Then
                    listaProtocolos = "( " & dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value.ToString & " )"
                Else
                    ' Mid drops the trailing ", " (length minus 2), so "'101', '102', " becomes "
                    ' ( '101', '102' )".
                    listaProtocolos = " ( " & Mid(listaProtocolos, 1, listaProtocolos.Length - 2) & " )"
                End If
            End If

            Dim Frm As Veiculos.UI.frmMovtoVeiculoInfo = New Veiculos.UI.frmMovtoVeiculoInfo(ord_movto_protocolo, ord_movto_sequencia, strBD_Veiculos, strBancoDados, False, listaProtocolos, classificacao)
            Frm.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the attendance submenus, first the de-allocation entries and then the ODI/ODD
    ''' linking entries, each time the button is clicked.
    ''' </summary>
    Private Sub tbAtender_Click(sender As Object, e As EventArgs) Handles tbAtender.Click


        Call MontaMenusAtendimento_Desalocacao()
        Call MontaMenusAtendimento_Vincular_ODI_ODD()

    End Sub

    ''' <summary>
    ''' Has no Handles clause; it relies on sender exposing a Text property in the form "number -
    ''' description". For example, "15 - Truck" splits on "-" to "15 ", which is trimmed and
    ''' converted to 15.
    ''' </summary>
    Private Sub PesquisaMovtoVeiculos(sender As Object, e As EventArgs)
        ' Unlike the menu handlers, there is no selected-row check here, so it uses whatever row
        ' is current.
        Dim ord_movto_protocolo As Long = dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value
        Dim ord_movto_sequencia As Integer = dtgResultado("S", dtgResultado.CurrentRow.Index).Value
        Dim Frm As Veiculos.UI.frmMovtoVeiculo = New Veiculos.UI.frmMovtoVeiculo(ord_movto_protocolo, ord_movto_sequencia,
                                        Nothing, "", "", False, CDbl(sender.Text.Split("-")(0).ToString.Trim()))
        Frm.Show(Me)
    End Sub

    ''' <summary>
    ''' Opens the electrical-damage report form for the selected row's protocol and sequence,
    ''' non-modally.
    ''' </summary>
    Private Sub LaudoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LaudoToolStripMenuItem.Click

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)
            Dim Frm As frmDanoEletricoLaudo = New frmDanoEletricoLaudo(ord_movto_protocolo, ord_movto_sequencia)
            Frm.Show(Me)
        End If


    End Sub

    ''' <summary>
    ''' Opens the disturbance-in-period analysis for the selected row, non-modally.
    ''' </summary>
    Private Sub AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnáliseDePerturbaçãoNoPeríodoToolStripMenuItem.Click

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmDanoEletricoAnalisePerturbacaoPeriodo = New frmDanoEletricoAnalisePerturbacaoPeriodo(ord_movto_protocolo, ord_movto_sequencia)
            Frm.Show(Me)

        End If


    End Sub

    ''' <summary>
    ''' Opens the send-equipment-for-evaluation form modally, passing this form as owner plus the
    ''' consumer and unit codes.
    ''' </summary>
    Private Sub EnvioDeEquipParaAvaliaçãoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EnvioDeEquipParaAvaliaçãoToolStripMenuItem.Click


        If dtgResultado.SelectedRows.Count = 1 Then


            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            ' IIf evaluates both branches; an empty "Cód Cons." cell yields 0, otherwise its text
            ' goes through CInt. The same pattern applies to "Cód UC" below.
            Dim ord_id As Integer = CInt(IIf(String.IsNullOrEmpty(dtgResultado("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString),
                                         0, dtgResultado("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString))

            Dim uc_cod As Integer = CInt(IIf(String.IsNullOrEmpty(dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString),
                                         0, dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString))


            Dim Frm As frmDanoEletricoEncAssistencia = New frmDanoEletricoEncAssistencia(Me, ord_movto_protocolo, ord_movto_sequencia, ord_id, uc_cod)
            ' ShowDialog blocks this form until the assistance form closes.
            Frm.ShowDialog(Me)

        End If


    End Sub

    ''' <summary>
    ''' Opens the record-of-equipment-receipt-from-the-repair-shop form modally for the selected
    ''' row.
    ''' </summary>
    Private Sub InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoRecebtoDeEquipPelaAssistênciaToolStripMenuItem.Click

        If dtgResultado.SelectedRows.Count = 1 Then


            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmDanoEletricoInfoEntrega = New frmDanoEletricoInfoEntrega(ord_movto_protocolo, ord_movto_sequencia)
            Frm.ShowDialog(Me)

        End If


    End Sub

    ''' <summary>
    ''' Has no Handles clause. Its body matches mnuLaudoNivelTensao_Click and opens the
    ''' voltage-level report modally.
    ''' </summary>
    Private Sub LaudoDeNívelDeTensãoToolStripMenuItem_Click_1(sender As Object, e As EventArgs)
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim reclamacao_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim reclamacao_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmReclamacaoTensaoFornecLaudo = New frmReclamacaoTensaoFornecLaudo(reclamacao_protocolo, reclamacao_sequencia)
            Frm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Opens meter calibration for the selected complaint's protocol and sequence, non-modally.
    ''' </summary>
    Private Sub mnuAfericaoMedidor_Click(sender As Object, e As EventArgs) Handles mnuAfericaoMedidor.Click

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim reclamacao_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim reclamacao_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmAfericaoMedidor = New frmAfericaoMedidor(reclamacao_protocolo, reclamacao_sequencia)
            Frm.Show(Me)
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other detail forms, this one is keyed by the row's "Seq." value, converted to
    ''' Double, not by protocol and sequence.
    ''' </summary>
    Private Sub DetalhesDaOSToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DetalhesDaOSToolStripMenuItem.Click

        If dtgResultado.SelectedRows.Count = 1 Then

            Dim Frm As New frmOrdemServicoVisualizacaoDet(CDbl(dtgResultado("Seq.", dtgResultado.CurrentRow.Index).Value.ToString))
            Frm.Show(Me)

        End If

    End Sub

    ''' <summary>
    ''' Opens the voltage-level report for the selected complaint modally.
    ''' </summary>
    Private Sub mnuLaudoNivelTensao_Click(sender As Object, e As EventArgs) Handles mnuLaudoNivelTensao.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim reclamacao_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim reclamacao_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmReclamacaoTensaoFornecLaudo = New frmReclamacaoTensaoFornecLaudo(reclamacao_protocolo, reclamacao_sequencia)
            Frm.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Opens the supply-voltage communication form for the selected complaint, non-modally.
    ''' </summary>
    Private Sub mnuComunicacaoNivelTensao_Click(sender As Object, e As EventArgs) Handles mnuComunicacaoNivelTensao.Click

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim reclamacao_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim reclamacao_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmComunicacaoTensaoFornecimento = New frmComunicacaoTensaoFornecimento(reclamacao_protocolo, reclamacao_sequencia)
            Frm.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' The material requisition form receives only the row's "Seq." value converted to Double.
    ''' </summary>
    Private Sub tsbRequisitar_Click(sender As Object, e As EventArgs) Handles tsbRequisitar.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim ord_movto_protocolo As Double = CDbl(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim uc_cod As Integer = CInt(IIf(String.IsNullOrEmpty(dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString),
                                         0, dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString))

            Dim Frm As frmRequisicaoMaterial = New frmRequisicaoMaterial(CDbl(dtgResultado("Seq.", dtgResultado.CurrentRow.Index).Value.ToString))
            Frm.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' DebuggerStepThrough keeps the debugger from stepping into this handler on every timer tick.
    ''' </summary>
    <DebuggerStepThrough>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Recoloring runs only while this form is the active window.
        If Form.ActiveForm Is Me Then
            If dtgResultado.Rows.Count > 0 Then
                For i = 0 To dtgResultado.Rows.Count - 1

                    ' Rows whose classification code starts with "200." get black text on a red
                    ' background and red text otherwise, so the text stays readable. Every other
                    ' row is reset to black. Since this reruns on each tick, it reapplies after
                    ' the grid is reloaded or row backgrounds change.
                    If Strings.Left(dtgResultado.Rows(i).Cells("Cód Class. Comer.").Value, 4) = "200." Then
                        If dtgResultado.Rows(i).DefaultCellStyle.BackColor = Color.Red Then
                            dtgResultado.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
                        Else
                            dtgResultado.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Red
                        End If
                    Else
                        dtgResultado.Rows(i).DefaultCellStyle.ForeColor = System.Drawing.Color.Black
                    End If

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the raw "Protocolo" and "S" cell values to the complaint edit form without
    ''' conversion.
    ''' </summary>
    Private Sub ctMenuReclamacaoAtualizarInformacoes_Click(sender As Object, e As EventArgs) Handles ctMenuReclamacaoAtualizarInformacoes.Click

        If dtgResultado.SelectedRows.Count = 1 Then
            Dim Frm As New frmReclamacaoEdit(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value,
                                             dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value)
            Frm.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Releases the selected OS for operation. This is allowed only when "Data Lib Operação" is
    ''' empty and the OS status stored in the database reads "incluída".
    ''' </summary>
    Private Sub Tsp_Barra_Inferior_Tsdd_Operacao_Click(sender As Object, e As EventArgs) Handles Tsp_Barra_Inferior_Tsdd_Operacao.Click

        If dtgResultado.SelectedRows.Count = 1 Then

            ' An empty "Cód UC" or "Cód Cons." cell becomes 0 before being written to the history.
            Dim uc_cod As Integer = CInt(IIf(String.IsNullOrEmpty(dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString),
                                             0, dtgResultado("Cód UC", dtgResultado.CurrentRow.Index).Value.ToString))
            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim cons_id As Integer = CInt(IIf(String.IsNullOrEmpty(dtgResultado("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString),
                                             0, dtgResultado("Cód Cons.", dtgResultado.CurrentRow.Index).Value.ToString))

            ' The status is read from the os table by id = protocol and id_sub = sequence, not
            ' from the grid, so it reflects the current database state.
            Dim os_status As String = CStr(GetValorCampoTabela("status", "os", "id=" & ord_movto_protocolo & " AND id_sub = " & ord_movto_sequencia, "", False, ""))


            If dtgResultado.SelectedRows.Count = 1 Then
                ' A DBNull release date is treated as an empty string, which means not yet
                ' released.
                Dim sDataIniOp As String = IIf(IsDBNull(dtgResultado("Data Lib Operação", dtgResultado.CurrentRow.Index).Value), "", dtgResultado("Data Lib Operação", dtgResultado.CurrentRow.Index).Value)

                If sDataIniOp.Length > 0 Then
                    ' Style 64 is the information icon.
                    MsgBox("Essa OS já foi Liberada para Operação.", 64, "Atenção.")
                Else
                    ' Trim and ToLower make the comparison ignore surrounding spaces and case; any
                    ' other status leaves the OS untouched and shows no message.
                    If os_status.Trim.ToLower = "incluída" Then
                        Dim Resposta As MsgBoxResult = MsgBox("Deseja liberar a OS selecionada para Operação?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Atenção")

                        If Resposta = MsgBoxResult.Yes Then
                            ' Database server time is used, so the stored timestamp and the one
                            ' shown to the user are the same instant.
                            Dim DataHoraAgora As Date = GetDataHoraMySQL()
                            ' History is recorded before the update, with cons_id passed in two
                            ' argument positions.
                            GravarHistoricoOs("LIBERADO PARA OPERAÇÃO POR " & usuario.nome, uc_cod, cons_id, cons_id, ord_movto_protocolo, ord_movto_sequencia, "0")


                            ' The update is keyed by the grid's "Seq." value (sequencia_os), while
                            ' the status check above used protocol and sequence.
                            Dim strSQL As String = "update os set data_atend_liberado_inicio='" & Format(DataHoraAgora, "yyyy-MM-dd HH:mm:ss") & "',status='Em Operação' where sequencia_os=" & dtgResultado("Seq.", dtgResultado.CurrentRow.Index).Value
                            Executar(strSQL, True, True, 0)

                            MsgBox("Informado data de Liberação para Operação em " & Format(DataHoraAgora, "dd/MM/yyyy HH:mm:ss") & ".", 64, "Salvo.")

                            ' The grid is refreshed afterward so the released OS shows its new
                            ' status and release date.
                            If usuario.perfil_menus = perfilUsuarioCOD Then
                                buttonThread.Abort()
                                isRunning = False
                                InicarThread()
                            Else
                                Pesquisar()
                            End If
                        End If


                    End If

                End If
            End If

        End If
    End Sub

    Private Sub chkFiltrarData_CheckedChanged(sender As Object, e As EventArgs) Handles chkFiltrarData.CheckedChanged
        ' The date range group is editable only while date filtering is checked.
        Gbx_Filtro_Data.Enabled = chkFiltrarData.Checked

    End Sub

    Private Sub MotivoIndeferimentoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MotivoIndeferimentoToolStripMenuItem.Click


        If dtgResultado.SelectedRows.Count = 1 Then
            Dim ord_movto_protocolo As Long = CLng(dtgResultado("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim ord_movto_sequencia As Integer = CInt(dtgResultado("S", dtgResultado.CurrentRow.Index).Value)

            Dim Frm As frmDanoEletricoMotivosIndeferimento = New frmDanoEletricoMotivosIndeferimento(ord_movto_protocolo, ord_movto_sequencia)
            Frm.Show(Me)
        End If

    End Sub

    ''' <summary>
    ''' Runs a new search through the profile-dependent route.
    ''' </summary>
    Private Sub Btn_Pesquisar_Click(sender As Object, e As EventArgs) Handles Btn_Pesquisar.Click
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()
            isRunning = False
            InicarThread()
        Else
            Pesquisar()
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds OrdemColunas as the grid's column names sorted by their on-screen position, leaving
    ''' out "Imp" and "cAgruparOS".
    ''' </summary>
    Private Sub GravaOrdemColunas()
        OrdemColunas.Remove("Imp")
        OrdemColunas.Remove("cAgruparOS")

        ' A nonzero column count converts to True. If the grid has no columns, the previous list
        ' is kept, minus the two excluded names.
        If dtgResultado.Columns.Count Then
            OrdemColunas.Clear()

            For Each coluna As DataGridViewColumn In dtgResultado.Columns
                OrdemColunas.Add(coluna.Name)
            Next

            ' Sorting by DisplayIndex captures the order the user dragged the columns into, not
            ' the order of the Columns collection.
            OrdemColunas.Sort(Function(x, y) CInt(dtgResultado.Columns(x).DisplayIndex.CompareTo(dtgResultado.Columns(y).DisplayIndex)))

        End If

        ' Clear and Add put every column name back, so the excluded names have to be removed again
        ' after the rebuild.
        OrdemColunas.Remove("Imp")
        OrdemColunas.Remove("cAgruparOS")


    End Sub

    Private Sub Btn_Limpar_Click(sender As Object, e As EventArgs) Handles Btn_Limpar.Click

        ' Today is taken from the database server so the default range follows server time.
        Dim dataAtual As Date = GetDataHoraMySQL()

        txtCriterios.Clear()
        chkFiltrarData.Checked = False
        ' The range is reset to the current month, from day 1 to AddMonths(1).AddDays(-1), which
        ' lands on the month's last day whether the month has 28, 29, 30 or 31 days.
        DateTimePicker1.Value = DateSerial(dataAtual.Year, dataAtual.Month, 1)
        DateTimePicker2.Value = DateTimePicker1.Value.AddMonths(1).AddDays(-1)

        ' Clearing DataSource empties the grid without running a new search.
        dtgResultado.DataSource = Nothing

    End Sub

    Private Sub Btn_Ajuda_Click(sender As Object, e As EventArgs) Handles Btn_Ajuda.Click

        Dim FrmAjuda As New frmOrdemServicoAjuda
        FrmAjuda.ShowDialog(Me)

    End Sub

    Private Sub Btn_Fechar_Click(sender As Object, e As EventArgs) Handles Btn_Fechar.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Has no Handles clause. It makes the sector buttons in Tsp_Setores behave like radio buttons
    ''' and filters the search by the chosen sector. A sender that is not a ToolStripButton is
    ''' ignored.
    ''' </summary>
    Private Sub toolStripButton_Click(sender As Object, e As EventArgs)
        If TypeOf (sender) Is ToolStripButton Then
            Dim Btn As ToolStripButton = sender

            For Each Item As ToolStripItem In Tsp_Setores.Items
                ' Only other ToolStripButtons are unchecked; the clicked button's own Checked
                ' state is left as the click set it.
                If TypeOf (Item) Is ToolStripButton AndAlso Item IsNot Btn Then
                    Dim ButBoton As ToolStripButton = Item
                    ButBoton.Checked = False
                End If
            Next

            ' The sector id is carried in the button's ToolTipText, which must hold an integer or
            ' CInt throws before the search runs.
            iint_Id_Setor_Filtro = CInt(Btn.ToolTipText)

            If usuario.perfil_menus = perfilUsuarioCOD Then
                buttonThread.Abort()
                isRunning = False
                InicarThread()
            Else
                Pesquisar()
            End If
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Todas_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Todas.CheckedChanged
        ' Checking "Todas" clears every other filter. Each cleared button's own CheckedChanged
        ' handler acts only when it becomes checked, so this causes no cascade.
        If Tsp_Filtros_Tsb_Todas.Checked Then
            Tsp_Filtros_Tsb_Em_Aberta.Checked = False
            Tsp_Filtros_Tsb_Agendadas.Checked = False
            Tsp_Filtros_Tsb_Com_Alocacao.Checked = False
            Tsp_Filtros_Tsb_Sem_Alocacao.Checked = False
            Tsp_Filtros_Tsb_Com_Operacao.Checked = False
            Tsp_Filtros_Tsb_Sem_Operacao.Checked = False
            Tsp_Filtros_Tsb_Concluidas.Checked = False
            Tsp_Filtros_Tsb_Reprovadas.Checked = False
            Tsp_Filtros_Tsb_Canceladas.Checked = False
            Tsp_Filtros_Tsb_Ordem_Servico.Checked = False
            Tsp_Filtros_Tsb_Reclamacoes.Checked = False
        Else
            ' Unchecking "Todas" falls back to "Em Aberta" when no finished-state filter is checked,
            ' rather than leaving no status filter.
            If Not (Tsp_Filtros_Tsb_Concluidas.Checked Or Tsp_Filtros_Tsb_Reprovadas.Checked Or Tsp_Filtros_Tsb_Canceladas.Checked) Then
                Tsp_Filtros_Tsb_Em_Aberta.Checked = True
            End If
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Em_Aberta_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Em_Aberta.CheckedChanged
        ' "Em Aberta" excludes "Todas" and the finished states (concluded, rejected, cancelled)
        ' but may combine with the scheduled, allocation, operation and type filters.
        If Tsp_Filtros_Tsb_Em_Aberta.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Concluidas.Checked = False
            Tsp_Filtros_Tsb_Reprovadas.Checked = False
            Tsp_Filtros_Tsb_Canceladas.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Agendadas_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Agendadas.CheckedChanged
        ' Scheduled combines with every filter except "Todas".
        If Tsp_Filtros_Tsb_Agendadas.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
        End If
    End Sub


    Private Sub Tsp_Filtros_Tsb_Com_Alocacao_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Com_Alocacao.CheckedChanged
        ' With-allocation and without-allocation are mutually exclusive.
        If Tsp_Filtros_Tsb_Com_Alocacao.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Sem_Alocacao.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Sem_Alocacao_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Sem_Alocacao.CheckedChanged
        If Tsp_Filtros_Tsb_Sem_Alocacao.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Com_Alocacao.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Com_Operacao_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Com_Operacao.CheckedChanged
        ' With-operation and without-operation are mutually exclusive.
        If Tsp_Filtros_Tsb_Com_Operacao.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Sem_Operacao.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Sem_Operacao_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Sem_Operacao.CheckedChanged
        If Tsp_Filtros_Tsb_Sem_Operacao.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Com_Operacao.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Concluidas_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Concluidas.CheckedChanged
        ' The finished-state filters exclude one another and "Em Aberta", so at most one state
        ' group is active.
        If Tsp_Filtros_Tsb_Concluidas.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Em_Aberta.Checked = False
            Tsp_Filtros_Tsb_Reprovadas.Checked = False
            Tsp_Filtros_Tsb_Canceladas.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Reprovadas_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Reprovadas.CheckedChanged
        ' Same exclusion rule as the concluded filter, applied to rejected.
        If Tsp_Filtros_Tsb_Reprovadas.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Em_Aberta.Checked = False
            Tsp_Filtros_Tsb_Concluidas.Checked = False
            Tsp_Filtros_Tsb_Canceladas.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Canceladas_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Canceladas.CheckedChanged
        ' Same exclusion rule as the concluded filter, applied to cancelled.
        If Tsp_Filtros_Tsb_Canceladas.Checked Then
            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Em_Aberta.Checked = False
            Tsp_Filtros_Tsb_Concluidas.Checked = False
            Tsp_Filtros_Tsb_Reprovadas.Checked = False
        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Ordem_Servico_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Ordem_Servico.CheckedChanged
        ' The service order and complaint type filters are mutually exclusive.
        If Tsp_Filtros_Tsb_Ordem_Servico.Checked Then

            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Reclamacoes.Checked = False

        End If
    End Sub

    Private Sub Tsp_Filtros_Tsb_Reclamacoes_CheckedChanged(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Reclamacoes.CheckedChanged
        ' Mirror of the service order handler: checking complaints clears service orders and
        ' "Todas".
        If Tsp_Filtros_Tsb_Reclamacoes.Checked Then

            Tsp_Filtros_Tsb_Todas.Checked = False
            Tsp_Filtros_Tsb_Ordem_Servico.Checked = False

        End If
    End Sub

    ''' <summary>
    ''' One Click handler serves every status filter button, so all of them refresh results the same
    ''' way.
    ''' </summary>
    Private Sub Tsp_Filtros_Tsb_Click(sender As Object, e As EventArgs) Handles Tsp_Filtros_Tsb_Todas.Click, Tsp_Filtros_Tsb_Em_Aberta.Click, Tsp_Filtros_Tsb_Agendadas.Click,
                                                                Tsp_Filtros_Tsb_Sem_Operacao.Click, Tsp_Filtros_Tsb_Com_Operacao.Click,
                                                                Tsp_Filtros_Tsb_Sem_Alocacao.Click, Tsp_Filtros_Tsb_Com_Alocacao.Click, Tsp_Filtros_Tsb_Concluidas.Click, Tsp_Filtros_Tsb_Reprovadas.Click,
                                                                Tsp_Filtros_Tsb_Canceladas.Click, Tsp_Filtros_Tsb_Ordem_Servico.Click, Tsp_Filtros_Tsb_Reclamacoes.Click

        ' sender is late-bound. A click that leaves the button unchecked does not search, so
        ' unchecking a filter leaves the grid as it was until the next search.
        If sender.Checked Then
            If usuario.perfil_menus = perfilUsuarioCOD Then
                buttonThread.Abort()
                isRunning = False
                InicarThread()
            Else
                Pesquisar()
            End If
        End If
    End Sub


End Class
