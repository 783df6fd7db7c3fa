' Handles completing service orders from the results grid: it gates the toolbar on the selected
' row, checks vehicle movement data, then opens a completion form picked by the row's
' dot-separated classification code. Each handler reads the current row's Protocolo, S,
' Seccionador and Cód Class. Comer. cells, so a single selected row is the shared precondition.
' tspConcluirOS_Click builds the protocol list, runs the movement checks and dispatches on the
' first code segment. For first segment "30" it hands the list to ChamaConclusaoOS_30, which
' dispatches on the later segments. The filter menu handlers re-run the listing through either the
' thread path or Pesquisar.
Imports MelreLia.Modulos.classPrincipal
Imports Apoio.UI
Imports MelreLia.Modulos
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Threading.Thread
Imports System.Threading
Imports CrystalDecisions.Shared
Imports GemBox.Spreadsheet


Partial Public Class frmOrdemServico
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fires on every grid selection change and refreshes the toolbar only when exactly one row is
    ''' selected and a current cell exists; any exception is swallowed, so the toolbar keeps its
    ''' previous state.
    ''' </summary>
    Private Sub dtgResultado_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtgResultado.SelectionChanged
        Try
            If dtgResultado.SelectedRows.Count = 1 And dtgResultado.CurrentCell IsNot Nothing Then
                ' A cell holding DBNull turns into "" through ToString, so an empty cell and an
                ' empty date both count as "no date".
                Dim dataCancelamento As String = IIf(String.IsNullOrEmpty(dtgResultado.Item("Data Cancelamento", dtgResultado.CurrentRow.Index).Value.ToString), "", dtgResultado.Item("Data Cancelamento", dtgResultado.CurrentRow.Index).Value.ToString)
                Dim dataConclusao As String = IIf(String.IsNullOrEmpty(dtgResultado.Item("Data Conclusão", dtgResultado.CurrentRow.Index).Value.ToString), "", dtgResultado.Item("Data Conclusão", dtgResultado.CurrentRow.Index).Value.ToString)
                ' Only the first 8 characters are kept, so "30.12.110" reads as "30.12.11" in the
                ' check below.
                Dim codigoClassificacao As String = Microsoft.VisualBasic.Left(dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString, 8)

                ' A row that is already cancelled or concluded cannot be concluded, cancelled or
                ' updated again, so all three actions are disabled once either date is present.
                If dataCancelamento <> "" Or dataConclusao <> "" Then
                    tsdConclusao.Enabled = False
                    tsdCancelamento.Enabled = False
                    ctMenuReclamacaoAtualizarInformacoes.Enabled = False
                Else
                    tsdConclusao.Enabled = True
                    tsdCancelamento.Enabled = True
                    ctMenuReclamacaoAtualizarInformacoes.Enabled = True
                End If

                ' Example: "20.05" matches on its first three characters and "200.01" on its first
                ' four, so both show the routing tab and Manobra; "30.10" matches none of the
                ' three checks and hides them.
                If Microsoft.VisualBasic.Left(codigoClassificacao, 3) = "20." Or Microsoft.VisualBasic.Left(codigoClassificacao, 4) = "200." Or Microsoft.VisualBasic.Left(codigoClassificacao, 8) = "30.12.11" Then
                    tpEncaminhamento.Enabled = True
                    tpEncaminhamento.Visible = True
                    tsdManobra.Enabled = True
                    tsdManobra.Visible = True
                Else
                    tpEncaminhamento.Enabled = False
                    tpEncaminhamento.Visible = False
                    tsdManobra.Enabled = False
                    tsdManobra.Visible = False
                End If

            End If

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs in a fixed order: build the protocol list, require complete vehicle movements, resolve
    ''' missing dates, then open the completion form chosen by the first code segment.
    ''' </summary>
    Private Sub tspConcluirOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsdConclusao.Click
        Dim mostraSecs As Boolean = True
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim codigoClassificacao As String = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString
            Dim arrayCodClass() As String = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString.Split(".")
            Dim protocolo As Long = CLng(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim sub_numero As Integer = CInt(dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value)
            Dim tpPlantao As Boolean = GetValorCampoTabela("`controle_movimentacao`", "`classificacao_comercial`", "`id` = '" & codigoClassificacao & "'", True, True, "")
            Dim lstOs As String = ""

            '-----------------------------------------------------------
            'Não permite conclusão de Os de religação emergensial quando
            ' perfil de usario estiver marcado para aguardar valor
            If usuario.perfil_menus = id_perfil_menu_bloqueia_conclusao_os Then
                ' A cod_baixa of 0 for this classification clears mostraSecs for the blocking
                ' profile, which stops the "20" and "30" branches below but not "200".
                If GetValorCampoTabela("`cod_baixa`", "`classificacao_comercial`", "`id` = '" & codigoClassificacao & "'", 0, True, "") = 0 Then
                    mostraSecs = False
                End If
            End If

            ' lstOs becomes a SQL IN list of protocols, used both by the UPDATE below and by the
            ' completion forms.
            lstOs = ""
            'ALTERACAO 15/02/2012 - busca Seccionador (sub-número) do encaminhamento (pode ser maior ou menor que o principal)
            If dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value.ToString = "" Or dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value.ToString = "0" Then
                lstOs = "( " & dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value.ToString & " )"
            Else
                For Each row As DataGridViewRow In dtgResultado.Rows
                    ' A row joins the list only if it has the current row's Seccionador and
                    ' classification and that classification is exactly "200.01"; for any other
                    ' code the loop adds nothing.
                    If row.Cells.Item("Seccionador").Value.ToString = dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value And row.Cells.Item("Cód Class. Comer.").Value.ToString = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value And row.Cells.Item("Cód Class. Comer.").Value.ToString = "200.01" Then
                        lstOs = lstOs & "'" & row.Cells.Item("Protocolo").Value.ToString & "', "
                    End If
                Next
                ' With no match the list falls back to the current protocol; otherwise the
                ' trailing ", " is cut, so protocols 101 and 102 give " ( '101', '102' )".
                If lstOs = "" Then
                    lstOs = "( " & dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value.ToString & " )"
                Else
                    'retira virgula
                    lstOs = " ( " & Mid(lstOs, 1, lstOs.Length - 2) & " )"
                End If
                'FIM ALTERACAO 15/02/2012
            End If
            ' Incomplete vehicle movements stop the completion outright, before any prompt about
            ' missing dates.
            If Not MovimentacoesVeiculosCompleta(protocolo, sub_numero) Then
                MessageBox.Show("A Ordem de Serviço não pode ser concluída pois existem movimentações de veículos não preenchidas." & vbNewLine & vbNewLine & "Para editar/corrigir os dados de movimentação, clique no Menu Inferior ""Atender"">""Editar ou Vincular ODI/ODD""! ", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            'Verificar se existe movimentação
            If DatasNaoPreenchidas(protocolo, sub_numero) Then
                ' Answering Yes opens the movement form modally and requires OK from it; answering
                ' No records the current user on the listed orders and lets the completion go on.
                Dim resp As DialogResult = MessageBox.Show("Deseja vincular uma movimentação antes de concluir a Ordem de Serviço ?", "", MessageBoxButtons.YesNo)
                If resp = DialogResult.Yes Then
                    ' A DBNull Seccionador is passed as 0.
                    Dim frm As New Veiculos.UI.frmMovtoVeiculo(protocolo, sub_numero, Me.dtgResultado, IIf(IsDBNull(dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value), 0, dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value), lstOs, True, 0)
                    frm.ShowDialog(Me)
                    ' Any result other than OK, including closing the window, aborts the
                    ' completion.
                    If frm.DialogResult <> Windows.Forms.DialogResult.OK Then
                        MessageBox.Show("Conclusão não pode ser realizada por falta de preenchimento dos dados de Movimentação.", "Alerta", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If
                Else
                    Dim sSQL As String = "UPDATE `os` SET `usuario_info_veiculo` = '" & usuario.id & "' WHERE `id` IN " & lstOs
                    ' For "200.01" the UPDATE covers every protocol in the list with no id_sub
                    ' filter; for other codes it is limited to this sub-number.
                    sSQL = sSQL & If(codigoClassificacao = "200.01", "", " AND id_sub = " & sub_numero)
                    Executar(sSQL, True, True, 0)
                End If
            End If

            '''''''''codigoClassificacao = 20.(Reclamação)
            Select Case arrayCodClass(0)
                ' Only the first segment before the first dot is compared here, so "30.12.05"
                ' takes the "30" branch; a first segment not listed falls through and opens
                ' nothing.
                Case "10"
                    MsgBox("Código `" & arrayCodClass(0) & ".` não tratado!", MsgBoxStyle.Exclamation)
                Case "20"
                    ' Reclamacao
                    If mostraSecs Then
                        Dim frmRecla As New frmReclamacaoConclusao(protocolo, sub_numero)
                        frmRecla.Show(Me)
                    Else
                        MessageBox.Show("Você não tem permissão para concluir este tipo de Reclamação", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Case "30"
                    ' The completion type is recorded as id_tipo_conclusao_os > 0 on the os row;
                    ' when it is not there yet, the type form opens first, otherwise the specific
                    ' completion form opens straight away.
                    If mostraSecs Then
                        ' ver se a ligaçao ja tem modalidade de pagamento
                        'if ja tem nao chama modalidade de pagamento

                        If Not VerificaRegistroTabela("`id`", "`os`", "`id` = " & protocolo & " And `id_sub` = " & sub_numero & " And `id_tipo_conclusao_os` > 0 ") Then

                            Dim frmNovaConclusao As New frmOrdemServicoConclusaoTipo(protocolo, sub_numero)
                            frmNovaConclusao.Show(Me)
                        Else
                            'nao chama modalidade de pagamento porque ja tem
                            Call ChamaConclusaoOS_30(lstOs)
                        End If

                    Else
                        MessageBox.Show("Você não tem permissão para concluir este tipo de O.S.", strTituloMensagem, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Case "40"
                    MsgBox("Código `" & arrayCodClass(0) & ".` não tratado!", MsgBoxStyle.Exclamation)
                Case "50"
                    MsgBox("Código `" & arrayCodClass(0) & ".` não tratado!", MsgBoxStyle.Exclamation)
                Case "60"
                    MsgBox("Código `" & arrayCodClass(0) & ".` não tratado!", MsgBoxStyle.Exclamation)
                Case "70"
                    MsgBox("Código `" & arrayCodClass(0) & ".` não tratado!", MsgBoxStyle.Exclamation)
                ' The "200" branch opens the general completion form with the whole protocol list
                ' and does not check mostraSecs.
                Case "200"
                    Dim frmfrmDnLigaConclusao As New frmOrdemServicoConclusao(protocolo, sub_numero, lstOs)
                    frmfrmDnLigaConclusao.Show(Me)
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Public so that it can be called again once a completion type exists; it rereads the current
    ''' grid row, so that row must still be selected when it is called, and ssSecs is the protocol
    ''' list passed on to the general completion form.
    ''' </summary>
    Public Sub ChamaConclusaoOS_30(Optional ssSecs As String = "")
        Dim codigoClassificacao As String = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString
        Dim arrayCodClass() As String = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString.Split(".")
        Dim protocolo As Long = CLng(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value)
        Dim sub_numero As Integer = CInt(dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value)

        ' The completion type is checked again here, so calling this method before a type has been
        ' saved only shows the message at the end.
        If VerificaRegistroTabela("`id`", "`os`", "`id` = " & protocolo & " And `id_sub` = " & sub_numero & " And `id_tipo_conclusao_os` > 0 ") Then
            ' Dispatches on the second dot-separated segment, so the code needs at least two
            ' segments; "30.12.05" splits into "30", "12", "05" and lands in Case "12".
            Select Case arrayCodClass(1)
                ' Inside "01" only the exact codes "30.01" and "30.01.01" open a form; any other
                ' code whose second segment is "01" opens nothing.
                Case "01"
                    '' Cód 30.01	Vistoria Externa
                    If codigoClassificacao = "30.01" Then
                        Dim frmOs30_01 As New frmOrdemServicoConclusaoNovaLigacao(protocolo, sub_numero)
                        frmOs30_01.Show(Me)
                    ElseIf codigoClassificacao = "30.01.01" Then
                        'i) Cód 30.01.01	Vistoria Externa    ligações 
                        Dim frmOs30_01_01 As New frmOrdemServicoConclusaoVistoria(protocolo, sub_numero)
                        frmOs30_01_01.Show(Me)
                    End If
                Case "02"
                    ' 3 Cód. 30.02 Cadastrar Leitura
                    Select Case If(arrayCodClass.Length > 2, arrayCodClass(2), "")
                        ' Looks at the third segment, which is "" for a two-segment code, so only
                        ' "30.02.01" and "30.02.02" open a form and every other "02" code does
                        ' nothing.
                        Case "01", "02"
                            Dim frmLeitura As New frmOrdemServicoConclusaoReligacao(protocolo, sub_numero)
                            frmLeitura.Show(Me)
                        Case Else
                    End Select
                Case "03"
                    ' 5 Cód. 30.03 Desligamento
                    Dim frmOs30_3 As New frmDesligamentoPedidoConclusao(protocolo, sub_numero)
                    frmOs30_3.Show(Me)
                Case "06"
                    ' 2 Cód. Verificação Leitura
                    Dim frmverifLeitura As New frmOrdemServicoConclusaoVerifLeitura(protocolo, sub_numero)
                    frmverifLeitura.Show(Me)
                Case "07"
                    ' 5 Cód. 30.04 Averiguação Técnica (Recálculo Fatura)    
                    Dim frmAferidor As New frmOrdemServicoConclusaoAfericao(protocolo, sub_numero)
                    frmAferidor.Show(Me)
                Case "08"
                    ' 3 Cód. 30.05 Vistoria Alt. Carga
                    Dim frmAlterCarga As New frmOrdemServicoConclusaoAltCarga(protocolo, sub_numero)
                    frmAlterCarga.Show(Me)
                Case "10"
                    ' 9 Cód. 30.10 Programação Troca Medidor
                    Dim frmTrocMed As New frmOrdemServicoConclusaoTrocaMedidor(protocolo, sub_numero)
                    frmTrocMed.Show(Me)
                Case "12"

                    '' Retirada de Ramal Cód. 30.12.04
                    '' ü Substituição de Ramal Cód. 30.12.05
                    '' ü Desligamento Programado Cód. 30.12.06
                    '' ü Religação Programada Cód. 30.12.07
                    '' ü Parc. Imed. Débito Cód. 30.12.09
                    '' ü Suspensão por Inadimp. Cód 30.09
                    Select Case codigoClassificacao
                        ' Inside "12" the full code is compared, so extra segments decide the
                        ' form.
                        Case "30.12.04"
                            Dim frmOs30_04 As New frmOrdemServicoConclusaoRetiradaRamal(protocolo, sub_numero)
                            frmOs30_04.Show(Me)
                        Case "30.12.05"
                            Dim frmOs30_05 As New frmOrdemServicoConclusaoSubstRamal(protocolo, sub_numero)
                            frmOs30_05.Show(Me)
                        Case "30.12.06"
                            Dim frmOs30_06 As New frmOrdemServicoConclusaoDesligProgramado(protocolo, sub_numero)
                            frmOs30_06.Show(Me)
                        Case "30.12.07"
                            Dim frmOs30_07 As New frmOrdemServicoConclusaoReligProgramada(protocolo, sub_numero)
                            frmOs30_07.Show(Me)
                        Case "30.12.09"
                            Dim frmOs30_09 As New frmOrdemServicoConclusaoParcelamento(protocolo, sub_numero)
                            frmOs30_09.Show(Me)
                        ' This Case is compared against the configured value read at run time, so
                        ' a code equal to the "cod.class.susp.inad" setting opens the suspension
                        ' form; it is checked only after the fixed codes above.
                        Case GetConfig("cod.class.susp.inad", Nothing, "", "")
                            Dim frmOs30_susp_ina As New frmOrdemServicoConclusaoSuspensaoInadimplemcia(protocolo, sub_numero)
                            frmOs30_susp_ina.Show(Me)
                        ' Any other "30.12" code falls back to the general completion form with
                        ' the protocol list.
                        Case Else
                            Dim frmOs30_Concl As New frmOrdemServicoConclusao(protocolo, sub_numero, ssSecs)
                            frmOs30_Concl.Show(Me)
                    End Select
                ' Second segments not listed above also use the general completion form.
                Case Else
                    Dim frmOs30_10 As New frmOrdemServicoConclusao(protocolo, sub_numero, ssSecs)
                    frmOs30_10.Show(Me)
            End Select
        Else
            MsgBox("Você não confirmou o tipo de conclusão da O.S.. Para poder concluir você precisar confirmar primeiro.", MsgBoxStyle.OkCancel, strTituloMensagem)
        End If
    End Sub

    Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriterios.KeyDown
        ' Only Enter triggers a refresh.
        If e.KeyCode = Keys.Enter Then
            If usuario.perfil_menus = perfilUsuarioCOD Then
                ' For the COD profile the running background thread is aborted and isRunning is
                ' reset before InicarThread, so that a new run can start; other profiles call
                ' Pesquisar directly.
                buttonThread.Abort()

                isRunning = False
                Call InicarThread()

            Else
                Call Pesquisar()
            End If
        End If
    End Sub

    Private Sub mnuReclamacaoCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReclamacaoCheckAll.Click

        ' Separators are skipped, and among the other items only those whose text starts with
        ' "20." are checked, leaving items with any other prefix as they were.
        For Each items In mnuReclamacao.DropDownItems
            If Not TypeOf (items) Is ToolStripSeparator Then
                If Microsoft.VisualBasic.Left(items.Text, 3) = "20." Then
                    items.Checked = True
                End If
            End If
        Next

        ' After the checks change, the list is refreshed the same way as pressing Enter in the
        ' criteria box.
        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()

            isRunning = False
            Call InicarThread()

        Else
            Call Pesquisar()
        End If
    End Sub

    Private Sub mnuReclamacaoCheckNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReclamacaoCheckNone.Click

        ' Mirror of the check-all handler: it unchecks only the "20." items and then refreshes the
        ' same way.
        For Each items In mnuReclamacao.DropDownItems
            If Not TypeOf (items) Is ToolStripSeparator Then
                If Microsoft.VisualBasic.Left(items.Text, 3) = "20." Then
                    items.Checked = False
                End If
            End If
        Next

        If usuario.perfil_menus = perfilUsuarioCOD Then
            buttonThread.Abort()

            isRunning = False
            Call InicarThread()

        Else
            Call Pesquisar()
        End If
    End Sub

    Private Sub mnuSolicitacaoServicos_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSolicitacaoServicos.MouseHover
        ' Hovering over one menu closes the other menu's dropdown, so that only one of the two
        ' filter lists is open at a time.
        mnuReclamacao.DropDown.Close()
    End Sub

    Private Sub mnuReclamacao_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReclamacao.MouseHover
        mnuSolicitacaoServicos.DropDown.Close()
    End Sub

    Private Sub MediçãoDeNívelDeTensãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the supply voltage notice form for the selected row's protocol and sub-number.
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Long = CLng(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim sub_numero As Integer = CInt(dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value)
            Dim frmComunica_Tens_Forneci As New frmComunicacaoTensaoFornecimento(protocolo, sub_numero)
            frmComunica_Tens_Forneci.Show(Me)
        End If
    End Sub


    Private Sub AlocarPlantãoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AlocarPlantãoToolStripMenuItem.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Long = CLng(dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value)
            Dim sub_numero As Integer = CInt(dtgResultado.Item("S", dtgResultado.CurrentRow.Index).Value)
            ' Unlike the completion path, this opens the movement form non-modally with an empty
            ' protocol list, and nothing is read back from it; a DBNull Seccionador again becomes
            ' 0.
            Dim frm As New Veiculos.UI.frmMovtoVeiculo(protocolo, sub_numero, Me.dtgResultado, IIf(IsDBNull(dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value), 0, dtgResultado.Item("Seccionador", dtgResultado.CurrentRow.Index).Value), "", False, 0)
            frm.Show(Me)
        End If
    End Sub
End Class
