Imports Modulos
Imports Modulos.classPrincipal
Imports Modulos.classMySQL
Imports System.Linq
Imports Apoio.UI
Public Class frmControleProjeto
    ''' <summary>
    ''' Columns searched by each word typed in txtCriterios, used for the ordinary-UC branch of the
    ''' query; the last entry formats `uc`.`zlc` as 3.2.6 digits (for example 12345678901 becomes
    ''' 123.45.678901), so a ZLC typed with its dots still matches.
    ''' </summary>
    Private istrColunasFiltro() As String = {"os.id", "orcamento_projeto.id", "os.nome", "os.data", "os.id_consumidor", "os.id_uc", "os.id_class_comercial", "os.descr_class_comercial", "os.ti", "os.solicitante", "os.descricao_motivo", "CONCAT(LEFT(uc.zlc, 3), '.', MID(uc.zlc, 4, 2), '.', RIGHT(uc.zlc, 6))"}
    ''' <summary>
    ''' Same list as istrColunasFiltro except that the ZLC expression reads `uc_nova_ligacao`,
    ''' because this array filters the UNION branch that joins that table instead of `uc`; the two
    ''' arrays must stay in step column by column.
    ''' </summary>
    Private istrColunasFiltroUCNovaLigacao() As String = {"os.id", "orcamento_projeto.id", "os.nome", "os.data", "os.id_consumidor", "os.id_uc", "os.id_class_comercial", "os.descr_class_comercial", "os.ti", "os.solicitante", "os.descricao_motivo", "CONCAT(LEFT(uc_nova_ligacao.zlc, 3), '.', MID(uc_nova_ligacao.zlc, 4, 2), '.', RIGHT(uc_nova_ligacao.zlc, 6))"}

    Private Declare Function GetActiveWindow Lib "user32" () As IntPtr
    ''' <summary>
    ''' Fills the status checklist that GetFiltrosCampoFiltros reads; it must run before the first
    ''' Pesquisar, and item texts must match the Case labels there exactly, since the filter is
    ''' chosen by text.
    ''' </summary>
    Private Sub MontarFiltroOS()

        lvFiltro.Items.Add("Todas")
        lvFiltro.Items.Add("Enviado Projeto")
        lvFiltro.Items.Add("Cancelados")
        lvFiltro.Items.Add("Aprovados")
        lvFiltro.Items.Add("Suspensos")
        lvFiltro.Items.Add("Reprovados")
        lvFiltro.Items.Add("Pendentes")
        lvFiltro.Items.Add("Orçando")
        lvFiltro.Items.Add("Em Planejamento")
        lvFiltro.Items.Add("Em Execução")
        lvFiltro.Items.Add("Executados")
        lvFiltro.Items.Add("Finalizados")

        ' Only "Enviado Projeto" starts checked, so the first search shows only OS rows whose
        ' `os`.`status` is 'Em Projeto'.
        For Each i As ListViewItem In lvFiltro.Items
            Select Case i.Text
                Case "Todas"
                    i.Checked = False
                Case "Enviado Projeto"
                    i.Checked = True
                Case "Cancelados"
                    i.Checked = False
                Case "Aprovados"
                    i.Checked = False
                Case "Suspensos"
                    i.Checked = False
                Case "Reprovados"
                    i.Checked = False
                Case "Pendentes"
                    i.Checked = False
                Case "Orçando"
                    i.Checked = False
                Case "Em Planejamento"
                    i.Checked = False
                Case "Em Execução"
                    i.Checked = False
                Case "Executados"
                    i.Checked = False
                Case "Finalizados"
                    i.Checked = False
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Builds one SELECT for each kind of UC, ordinary (`uc_nova_ligacao` = 0, joined to `uc`) and
    ''' new connection (= 1, joined to `uc_nova_ligacao`). Both share the same column list, the
    ''' project join, the status filters and the date filters, and are glued with UNION ALL before
    ''' the grid is filled.
    ''' </summary>
    Public Sub Pesquisar()
        Dim objAguarde As New frmAguarde
        ' The wait form is owned by this form and closed once FillDataGrid returns.
        objAguarde.Show(Me)
        Dim instrSQL As String = ""
        Dim instrSQLCampos As String = ""
        Dim instrSQLCamposUnion As String = ""
        Dim instrSQLJoin As String = ""
        Dim instrSQLCamposZLC As String = ""
        Dim instrSQLCamposSG30 As String = ""
        Dim instrSQLTabelas As String = ""
        Dim instrSQLTabelasSG30 As String = ""
        Dim instrSQLWhere As String = ""
        Dim instrSQLWhereSG30 As String = ""
        Dim instrSQLOrderBy As String = ""
        Dim instrSQLFiltros As String = ""
        Dim instrSQLFiltrosSG30 As String = ""


        ' --------------------------------------- SQL UC PRINCIPAL-----------------------------'
        instrSQLCampos = "SELECT " & vbCrLf
        ' Prazos
        instrSQLCampos += " `os`.`img_prazo` `P`, " & vbCrLf
        ' Situação da Liberação da S.G.
        instrSQLCampos += " `os`.`img_prazo` `S`, " & vbCrLf
        ' Andamento do Projeto
        instrSQLCampos += " `os`.`img_prazo` `A`, " & vbCrLf
        ' Outros Campos
        instrSQLCampos += " `os`.sequencia_os `Seq.`, " & vbCrLf
        ' The three `img_prazo` aliases P, S and A above only reserve the first three grid
        ' columns; PintaPrazos later replaces their values with status images, and it only paints
        ' rows whose P cell is still empty.
        instrSQLCampos += " `os`.`id` `Protocolo`, " & vbCrLf
        instrSQLCampos += " `os`.`id_sub` `Sub`, " & vbCrLf
        instrSQLCampos += " `os`.`data` `Solicitado`, " & vbCrLf
        instrSQLCampos += " `os`.`id_consumidor` `Cód Cons.`, " & vbCrLf
        instrSQLCampos += " `os`.`id_uc` `Cód UC`, " & vbCrLf
        ' The ZLC column is held apart from the shared field list, so each UNION branch can insert
        ' its own table's ZLC at the same position and the two column lists line up.
        instrSQLCamposZLC += " CONCAT(LEFT(`uc`.`zlc`, 3), '.', MID(`uc`.`zlc`, 4, 2), '.', RIGHT(`uc`.`zlc`, 6)) `ZLC`, " & vbCrLf
        instrSQLCamposSG30 += " CONCAT(LEFT(`uc_nova_ligacao`.`zlc`, 3), '.', MID(`uc_nova_ligacao`.`zlc`, 4, 2), '.', RIGHT(`uc_nova_ligacao`.`zlc`, 6)) AS `ZLC`, " & vbCrLf
        instrSQLCamposUnion += " `os`.`nome` `Nome`," & vbCrLf
        instrSQLCamposUnion += " `os`.`id_class_comercial` `Cód Class. Comer.`, " & vbCrLf
        instrSQLCamposUnion += " `os`.`descr_class_comercial` `Descrição Sol. Serviço`, " & vbCrLf
        instrSQLCamposUnion += " `os`.`ti` `TI`, " & vbCrLf
        instrSQLCamposUnion += " `os`.`status` `Sit.O.S.`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`id` `Cód.Proj.`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`data_inicio` `Inicio`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`data_limite` `Limite`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`data_conclusao` `Conclusão`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`data_cancelamento` `Cancelado`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao` `Descrição`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao_motivo` `Motivo`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao_obra` `Obra`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao_sistema` `Sistema`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao_modulo` `Modulo`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`descricao_rede` `Rede`, " & vbCrLf
        instrSQLCamposUnion += " `orcamento_projeto`.`status` `Situação` " & vbCrLf
        ' Everything from `Nome` to this FROM is shared text, reused unchanged by both UNION
        ' branches.
        instrSQLCamposUnion += " FROM " & mySqlDataBase & ".`os` " & vbCrLf
        ' The extra `uc_nova_ligacao` = 0 term in the ON clause keeps `uc` from joining rows whose
        ' `id_uc` points to the new-connection table.
        instrSQLTabelas += " LEFT OUTER JOIN " & mySqlDataBase & ".`uc` ON (`os`.`id_uc` = `uc`.`id` AND `os`.`uc_nova_ligacao` = 0) " & vbCrLf
        instrSQLTabelasSG30 += " LEFT OUTER JOIN " & mySqlDataBase & ".`uc_nova_ligacao` ON (`os`.`id_uc` = `uc_nova_ligacao`.`id` AND `os`.`uc_nova_ligacao` = 1)" & vbCrLf
        ' The comma join with `orcamento_projeto`, in the strBD_Almox database, plus the WHERE
        ' below acts as an inner join: an OS with no project row for its protocol and sub-protocol
        ' is not listed.
        instrSQLJoin += " , " & strBD_Almox & ".`orcamento_projeto` " & vbCrLf
        instrSQLJoin += " WHERE `os`.`id` = `orcamento_projeto`.`protocolo` " & vbCrLf
        instrSQLJoin += "   AND `os`.`id_sub` = `orcamento_projeto`.`protocolo_sub` " & vbCrLf
        ' Each branch's WHERE ends in "AND ", which is completed by the parenthesised word groups
        ' from GetFiltrosCampoPesquisa.
        instrSQLWhere += "   AND `os`.`uc_nova_ligacao` = 0 AND " & vbCrLf
        instrSQLWhereSG30 += "   AND `os`.`uc_nova_ligacao` = 1 AND " & vbCrLf
        instrSQLFiltros += GetFiltrosCampoPesquisa(istrColunasFiltro)
        instrSQLFiltrosSG30 += GetFiltrosCampoPesquisa(istrColunasFiltroUCNovaLigacao)
        ' Despite its name, instrSQLOrderBy collects extra conditions, the status checklist and
        ' the date range, each beginning with "AND". No ORDER BY clause is ever added, and the IIf
        ' only puts a line break between parts once text is already present.
        instrSQLOrderBy &= IIf(instrSQLOrderBy.Trim <> "", vbCrLf, "") & GetFiltrosCampoFiltros()
        If chkFiltrarData.Checked Then
            If rbDataSolicitacao.Checked Then
                ' Both bounds are widened to whole days, 00:00:00 on the start date to 23:59:59 on
                ' the end date, so a one-day range still matches timestamps within that day.
                instrSQLOrderBy &= IIf(instrSQLOrderBy.Trim <> "", vbCrLf, "") & " AND `os`.`data` BETWEEN '" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & " 23:59:59' "
            End If
            ' With "Conclusão" chosen, the same range applies to `os`.`data_conclusao` instead of
            ' the request date `os`.`data`.
            If rbDataConclusao.Checked Then
                instrSQLOrderBy &= IIf(instrSQLOrderBy.Trim <> "", vbCrLf, "") & " AND `os`.`data_conclusao` BETWEEN '" & Format(DateTimePicker1.Value, "yyyy-MM-dd") & " 00:00:00' AND '" & Format(DateTimePicker2.Value, "yyyy-MM-dd") & " 23:59:59' "
            End If
        End If

        ' The full statement for one branch is: SELECT P/S/A and fields, ZLC, shared fields, FROM
        ' os, LEFT JOIN, project join, branch filter, word filters, then status and date
        ' conditions.
        instrSQL = instrSQLCampos & instrSQLCamposZLC & instrSQLCamposUnion & instrSQLTabelas & instrSQLJoin & instrSQLWhere & instrSQLFiltros & instrSQLOrderBy
        instrSQL += " UNION ALL "
        ' The second branch repeats the status and date conditions unchanged, because they refer
        ' only to `os` and `orcamento_projeto`, which both branches share.
        instrSQL += instrSQLCampos & instrSQLCamposSG30 & instrSQLCamposUnion & instrSQLTabelasSG30 & instrSQLJoin & instrSQLWhereSG30 & instrSQLFiltrosSG30 & instrSQLOrderBy

        ' Columns are cleared first, so the grid is rebuilt from the query's aliases; PintaPrazos
        ' and the button handlers look cells up by those alias names.
        dtgResultado.Columns.Clear()
        FillDataGrid(instrSQL, dtgResultado)

        objAguarde.Close()
    End Sub

    ''' <summary>
    ''' Builds one parenthesised group per word of txtCriterios. Within a group the listed columns
    ''' are ORed, and groups are ANDed, so every word must appear in at least one column. Example:
    ''' "joao 123" gives "(os.id LIKE('%joao%') OR …) AND (os.id LIKE('%123%') OR …) ".
    ''' </summary>
    Private Function GetFiltrosCampoPesquisa(ByVal astrColunasFiltro) As String
        Dim instrSQL As String = ""
        Dim instrCriterio As String = txtCriterios.Text
        instrCriterio = classPrincipal.SetStringMySql(instrCriterio, False)
        ' The criteria text is split on single spaces only after it has passed through
        ' classPrincipal.SetStringMySql. An empty box yields a single empty word, which becomes
        ' LIKE('%%') and matches any non-null column value.
        Dim istrTemp() As String = Split(instrCriterio, " ")

        For Each Pesquisa As String In istrTemp
            instrSQL += "("
            For Each coluna As String In astrColunasFiltro
                instrSQL += coluna & " LIKE('%" & Pesquisa & "%') OR "
            Next
            ' Cuts the trailing " OR " (four characters) from the last column and closes the
            ' group, ending it with " AND " for the next word.
            instrSQL = Strings.Left(instrSQL, instrSQL.Length - 4) & ") AND "
        Next


        ' Removes the final "AND " from ") AND ", leaving the string closed by ") " so the status
        ' and date conditions can follow.
        instrSQL = Strings.Left(instrSQL, instrSQL.Length - 4) & " "
        Return instrSQL
    End Function
    ''' <summary>
    ''' Turns the checked statuses into SQL. "Enviado Projeto" adds an ANDed test on `os`.`status`;
    ''' every other item tests `orcamento_projeto`.`status` and is later merged into one OR group.
    ''' The result is empty when "Todas" is checked or nothing is checked, so no status restriction
    ''' applies.
    ''' </summary>
    Private Function GetFiltrosCampoFiltros() As String
        Dim instrSQL As String = ""
        For Each i As ListViewItem In lvFiltro.Items
            ' "Todas" is added first, so checking it stops the loop before any condition is
            ' produced; the "Marcar" link, which checks everything, has the same effect.
            If i.Text = "Todas" And i.Checked Then
                Exit For
            End If
            Select Case i.Text
                ' This test is on the OS itself, not the project, and is not part of the OR group
                ' built below.
                Case "Enviado Projeto"
                    If i.Checked Then
                        instrSQL += "AND `os`.`status` = 'Em Projeto' "
                    End If
                Case "Cancelados"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'CA' "
                    End If
                Case "Aprovados"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'AP' "
                    End If
                Case "Suspensos"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'SU' "
                    End If
                Case "Reprovados"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'RE' "
                    End If
                Case "Pendentes"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'PE' "
                    End If
                Case "Orçando"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'OR' "
                    End If
                Case "Em Planejamento"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'EP' "
                    End If
                Case "Em Execução"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'EE' "
                    End If
                Case "Executados"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'EX' "
                    End If
                Case "Finalizados"
                    If i.Checked Then
                        instrSQL += "AND `orcamento_projeto`.`status` = 'PF' "
                    End If
            End Select
        Next
        ' Example: with "Enviado Projeto", "Aprovados" and "Suspensos" checked, the text "AND os…
        ' = 'Em Projeto' AND op… = 'AP' AND op… = 'SU' " becomes "AND os… = 'Em Projeto' AND (op…
        ' = 'AP' OR op… = 'SU') ". This rewrite relies on the OS condition coming before the first
        ' project condition, which the item order ensures.
        Dim intPosStatus As Integer = instrSQL.IndexOf("AND `orcamento_projeto`")
        If intPosStatus >= 0 Then
            ' Skipping intPosStatus + 4 drops the first "AND " so it is replaced by "AND (", and
            ' every later project "AND" becomes "OR" inside the parentheses.
            instrSQL = instrSQL.Substring(0, intPosStatus) & "AND (" & instrSQL.Substring(intPosStatus + 4).Replace("AND `orcamento_projeto`", "OR `orcamento_projeto`") & ") "
        End If
        Return instrSQL
    End Function

    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over this routine, which the timer runs again
    ''' and again.
    ''' </summary>
    <DebuggerStepThrough()> _
    Private Sub PintaPrazos()
        ' On Error Resume Next means a failure on any statement, such as a missing column or a
        ' cast of an odd cell value, skips only that statement and painting continues.
        On Error Resume Next
        ' Today's date is taken from the database server clock, not the local machine.
        Dim dataHora As Date = GetDataHoraMySQL()
        Dim dataHoje As Date = dataHora.Date
        ' Declaração das Variáveis 
        Dim inInicio As Date
        Dim instrInicio As String = ""
        Dim instrLimite As String = ""
        Dim instrDataConclusao As String = ""
        Dim instrCodigoUC As String = ""
        Dim dataInicio As Date = DateValue("01/01/1900")
        Dim dataLimite As Date = DateValue("01/01/1900")
        Dim dataSugestao As Date = DateValue("01/01/1900")
        Dim dataEntrega As Date = DateValue("01/01/1900")
        Dim dataCancelado As Date = DateValue("01/01/1900")
        Dim instrInicioTMP As String = ""
        Dim instrLimiteTMP As String = ""
        Dim instrDataConclusaoTMP As String = ""
        Dim instrCanceladoTMP As String = ""
        Dim instrSituacao As String = ""

        ' Freezing P, S and A keeps the status images in view while the user scrolls sideways.
        With dtgResultado
            ' Congelando as 3 primeiras colunas
            .Columns(0).Frozen = True
            .Columns(1).Frozen = True
            .Columns(2).Frozen = True
        End With

        ' Only rows on screen with an empty P cell are painted. Rows scrolled into view are
        ' painted on a later timer tick, and a row already painted is skipped from then on.
        For Each objLinha As DataGridViewRow In dtgResultado.Rows
            ' A DBNull from the `img_prazo` column turns into an empty string with ToString, so a
            ' freshly loaded row counts as not yet painted.
            If objLinha.Displayed = True And String.IsNullOrEmpty(objLinha.Cells("P").Value.ToString) Then
                instrInicioTMP = IIf(String.IsNullOrEmpty(objLinha.Cells("Inicio").Value.ToString), "", objLinha.Cells("Inicio").Value.ToString)
                instrLimiteTMP = IIf(String.IsNullOrEmpty(objLinha.Cells("Limite").Value.ToString), "", objLinha.Cells("Limite").Value.ToString)
                instrDataConclusaoTMP = IIf(String.IsNullOrEmpty(objLinha.Cells("Conclusão").Value.ToString), "", objLinha.Cells("Conclusão").Value.ToString)
                instrCanceladoTMP = IIf(String.IsNullOrEmpty(objLinha.Cells("Cancelado").Value.ToString), "", objLinha.Cells("Cancelado").Value.ToString)
                ' A project with no status is treated as "PE" (pending).
                instrSituacao = IIf(String.IsNullOrEmpty(objLinha.Cells("Situação").Value.ToString), "PE", objLinha.Cells("Situação").Value.ToString)
                instrCodigoUC = IIf(String.IsNullOrEmpty(objLinha.Cells("Cód UC").Value.ToString), "", objLinha.Cells("Cód UC").Value.ToString)
                ' The deadline base falls back from the project start (Inicio) to the OS request
                ' date (Solicitado), then to the 01/01/1900 sentinel.
                inInicio = IIf(IsDate(objLinha.Cells("Solicitado").Value), objLinha.Cells("Solicitado").Value, "01/01/1900")
                dataInicio = IIf(IsDate(instrInicioTMP), instrInicioTMP, inInicio)
                ' Example: with no Inicio or Limite and a request on day D, the deadline becomes
                ' D+120 and the warning date D+118. Today at D+119 gives "Terminando o prazo"; at
                ' D+121 it gives "Fora do Prazo".
                dataLimite = IIf(IsDate(instrLimiteTMP), instrLimiteTMP, dataInicio)
                If instrLimiteTMP = "" Then
                    ' Cria uma data limite caso não exista
                    dataLimite = DateAdd(DateInterval.Day, 120, dataLimite)
                End If
                ' Define prazo de 2 dias entre Limite e Sugestão
                dataSugestao = DateAdd(DateInterval.Day, -2, dataLimite)

                ' dataHora must be reset on every row, because a previous row may have replaced it
                ' with its own conclusion or cancellation date.
                dataHora = dataHoje

                ' The 01/01/1900 sentinel marks "no date"; only a real conclusion date replaces
                ' today as the reference.
                dataEntrega = IIf(IsDate(instrDataConclusaoTMP), instrDataConclusaoTMP, "01/01/1900")

                'Se a datentrege for diferente de 01/01/1900 então use dataentrega
                If dataEntrega <> CDate("01/01/1900") Then
                    dataHora = dataEntrega
                End If

                ' The cancellation date is checked after the conclusion date, so when both exist
                ' the deadline is measured against the cancellation.
                dataCancelado = IIf(IsDate(instrCanceladoTMP), instrCanceladoTMP, "01/01/1900")

                If dataCancelado <> CDate("01/01/1900") Then
                    dataHora = dataCancelado
                End If

                ' Past the deadline gets image 0. Within the two days before it, or on the warning
                ' date, gets image 1. Otherwise it gets image 2. These indices must match the
                ' "Prazos" legend drawn in pnlLegendas_Paint.
                If dataLimite < dataHora Then
                    objLinha.Cells("P").Value = imglistStatus.Images(0)
                    objLinha.Cells("P").ToolTipText = "Fora do Prazo"
                ElseIf dataSugestao <= dataHora Then
                    objLinha.Cells("P").Value = imglistStatus.Images(1)
                    objLinha.Cells("P").ToolTipText = "Terminando o prazo"
                Else
                    objLinha.Cells("P").Value = imglistStatus.Images(2)
                    objLinha.Cells("P").ToolTipText = "Dentro do prazo"
                End If

                ' S shows approval state and A shows progress. Codes after approval (OR, EP, EE,
                ' EX, PF) all show S as approved (image 3), and any unknown code falls to pending
                ' (image 5) in both columns.
                Select Case instrSituacao
                    ' A cancelled project shows image 0 in both the S and the A columns.
                    Case "CA"
                        objLinha.Cells("S").Value = imglistStatus.Images(0)
                        objLinha.Cells("S").ToolTipText = "Cancelado"
                        objLinha.Cells("A").Value = imglistStatus.Images(0)
                        objLinha.Cells("A").ToolTipText = "Cancelado"
                    Case "AP"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                        objLinha.Cells("A").Value = imglistStatus.Images(5)
                        objLinha.Cells("A").ToolTipText = "Pendente"
                    Case "SU"
                        objLinha.Cells("S").Value = imglistStatus.Images(7)
                        objLinha.Cells("S").ToolTipText = "Suspenso"
                        objLinha.Cells("A").Value = imglistStatus.Images(5)
                        objLinha.Cells("A").ToolTipText = "Pendente"
                    Case "RE"
                        objLinha.Cells("S").Value = imglistStatus.Images(6)
                        objLinha.Cells("S").ToolTipText = "Reprovado"
                        objLinha.Cells("A").Value = imglistStatus.Images(5)
                        objLinha.Cells("A").ToolTipText = "Pendente"
                    Case "PE"
                        objLinha.Cells("S").Value = imglistStatus.Images(5)
                        objLinha.Cells("S").ToolTipText = "Pendente"
                        objLinha.Cells("A").Value = imglistStatus.Images(5)
                        objLinha.Cells("A").ToolTipText = "Pendente"
                    Case "OR"
                        objLinha.Cells("A").Value = imglistStatus.Images(4)
                        objLinha.Cells("A").ToolTipText = "Orçando"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                    Case "EP"
                        objLinha.Cells("A").Value = imglistStatus.Images(7)
                        objLinha.Cells("A").ToolTipText = "Em Planejamento"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                    Case "EE"
                        objLinha.Cells("A").Value = imglistStatus.Images(1)
                        objLinha.Cells("A").ToolTipText = "Em Execução"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                    Case "EX"
                        objLinha.Cells("A").Value = imglistStatus.Images(2)
                        objLinha.Cells("A").ToolTipText = "Executado"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                    Case "PF"
                        objLinha.Cells("A").Value = imglistStatus.Images(3)
                        objLinha.Cells("A").ToolTipText = "Projeto Finalizado"
                        objLinha.Cells("S").Value = imglistStatus.Images(3)
                        objLinha.Cells("S").ToolTipText = "Aprovado"
                    Case Else
                        objLinha.Cells("A").Value = imglistStatus.Images(5)
                        objLinha.Cells("A").ToolTipText = "Pendente"
                        objLinha.Cells("S").Value = imglistStatus.Images(5)
                        objLinha.Cells("S").ToolTipText = "Pendente"
                End Select
            End If
            ' DoEvents runs on every row, painted or not, so the form keeps responding while a
            ' long grid is scanned.
            Application.DoEvents()
        Next

    End Sub

    ''' <summary>
    ''' A double-click opens the project-release form for the current row, but only when exactly one
    ''' row is selected. It passes protocol, sub-protocol, project status, OS status, and this form
    ''' as the last argument.
    ''' </summary>
    Private Sub dtgResultado_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dtgResultado.CellDoubleClick
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Int64 = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            Dim protocolo_sub As Integer = dtgResultado.Item("Sub", dtgResultado.CurrentRow.Index).Value
            Dim situacao_projeto As String = dtgResultado.Item("Situação", dtgResultado.CurrentRow.Index).Value
            Dim situacao_orcamento As String = dtgResultado.Item("Sit.O.S.", dtgResultado.CurrentRow.Index).Value
            Dim frmLiberaProjeto As New frmOrdemServicoProjetoLiberar(protocolo, protocolo_sub, situacao_projeto, situacao_orcamento, Me)
            frmLiberaProjeto.ShowDialog(Me)
        End If
    End Sub

    ''' <summary>
    ''' Checking every item includes "Todas", so the next search applies no status filter at all.
    ''' </summary>
    Private Sub lnkMarcar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMarcar.LinkClicked
        For Each i As ListViewItem In lvFiltro.Items
            i.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' With nothing checked, GetFiltrosCampoFiltros returns an empty string, so the search is again
    ''' unrestricted by status.
    ''' </summary>
    Private Sub lnkDesmarcar_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDesmarcar.LinkClicked
        For Each i As ListViewItem In lvFiltro.Items
            i.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Enter in the criteria box runs the same search as the search button.
    ''' </summary>
    Private Sub txtCriterios_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCriterios.KeyDown
        If e.KeyCode = Keys.Enter Then
            Pesquisar()
        End If
    End Sub

    <DebuggerStepThrough()> _
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Painting only happens while this form is the active form, so a background copy of the
        ' form does no grid work on each tick.
        If Form.ActiveForm Is Me Then
            PintaPrazos()
        End If
    End Sub

    ''' <summary>
    ''' Only the checkbox, not the group's enabled state, decides whether Pesquisar applies the date
    ''' range.
    ''' </summary>
    Private Sub chkFiltrarData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFiltrarData.CheckedChanged
        GroupBox2.Enabled = chkFiltrarData.Checked
    End Sub

    Private Sub btFechar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btFechar.Click
        Close()
    End Sub

    Private Sub btPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btPesquisa.Click
        Pesquisar()
    End Sub

    ''' <summary>
    ''' The reset rebuilds the date range from the server clock and empties the grid, but leaves the
    ''' status checklist as it is.
    ''' </summary>
    Private Sub btLimparPesquisa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLimparPesquisa.Click
        Dim dataHora As Date = GetDataHoraMySQL()
        txtCriterios.Clear()
        chkFiltrarData.Checked = False
        DateTimePicker1.Value = DateSerial(dataHora.Year, dataHora.Month, 1)
        ' The end date is the first of next month minus one day, the last day of the current
        ' month; for example, a February that is not a leap year gives the 28th.
        DateTimePicker2.Value = DateTimePicker1.Value.AddMonths(1).AddDays(-1)
        dtgResultado.DataSource = Nothing
    End Sub

    Private Sub frmControleProjeto_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        txtCriterios.Select()
    End Sub

    ''' <summary>
    ''' Brings Owner to the front before disposing, so this form must have been shown with an owner.
    ''' </summary>
    Private Sub frmControleProjeto_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Owner.BringToFront()
        Dispose()
    End Sub

    ''' <summary>
    ''' The date range must be set and the checklist built before the first Pesquisar, because the
    ''' search reads both.
    ''' </summary>
    Private Sub frmControleProjeto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dataHora As Date = GetDataHoraMySQL()
        DateTimePicker1.Value = DateSerial(dataHora.Year, dataHora.Month, 1)
        DateTimePicker2.Value = DateTimePicker1.Value.AddMonths(1).AddDays(-1)
        MontarFiltroOS()

        Pesquisar()
        txtCriterios.Focus()
        txtCriterios.SelectAll()

    End Sub

#Region "Legendas"

    ''' <summary>
    ''' Draws the legend for the P, S and A columns in three blocks at x = 10, 190 and 430, with
    ''' image rows at y = 20, 40 and 60. Each image index must match the one PintaPrazos assigns for
    ''' the same meaning.
    ''' </summary>
    Private Sub pnlLegendas_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlLegendas.Paint
        Dim fonteTituloLegenda As New Font("Segoe UI", 8, FontStyle.Bold)
        Dim fonteLegenda As New Font("Segoe UI", 8)

        Dim intLeft_c1 As Integer = 10
        Dim intLeft_c2 As Integer = intLeft_c1 + 180
        Dim intLeft_c3 As Integer = intLeft_c2 + 240

        Dim intLinha_1 As Integer = 20
        Dim intLinha_2 As Integer = intLinha_1 + 20
        Dim intLinha_3 As Integer = intLinha_2 + 20
        Dim intLinha_4 As Integer = intLinha_3 + 20

        ' The panel is cleared to the system control color first, so repainting does not draw over
        ' the previous frame.
        e.Graphics.Clear(Drawing.Color.FromKnownColor(KnownColor.Control))
        e.Graphics.DrawString("P", fonteTituloLegenda, Brushes.Black, intLeft_c1, intLinha_1 - 15)
        e.Graphics.DrawString("- Prazos:", fonteTituloLegenda, Brushes.Black, intLeft_c1 + 10, intLinha_1 - 15)
        e.Graphics.DrawImage(imglistStatus.Images(2), intLeft_c1 + 10, intLinha_1)
        e.Graphics.DrawString("Dentro do Prazo", fonteLegenda, Brushes.Black, intLeft_c1 + 25, intLinha_1 + 2)

        e.Graphics.DrawImage(imglistStatus.Images(1), intLeft_c1 + 10, intLinha_2)
        e.Graphics.DrawString("Terminando o Prazo", fonteLegenda, Brushes.Black, intLeft_c1 + 25, intLinha_2 + 2)

        e.Graphics.DrawImage(imglistStatus.Images(0), intLeft_c1 + 10, intLinha_3)
        e.Graphics.DrawString("Fora do Prazo", fonteLegenda, Brushes.Black, intLeft_c1 + 25, intLinha_3 + 2)

        ' Vertical separators sit 25 pixels left of the second and third blocks and run from y = 0
        ' to y = 75.
        e.Graphics.DrawLine(Pens.Black, intLeft_c2 - 25, intLinha_1 - 20, intLeft_c2 - 25, intLinha_1 + 55)

        e.Graphics.DrawString("S", fonteTituloLegenda, Brushes.Black, intLeft_c2, intLinha_1 - 15)
        e.Graphics.DrawString("- Situação:", fonteTituloLegenda, Brushes.Black, intLeft_c2 + 10, intLinha_1 - 15)
        e.Graphics.DrawImage(imglistStatus.Images(0), intLeft_c2 + 10, intLinha_1)
        e.Graphics.DrawString("Cancelado", fonteLegenda, Brushes.Black, intLeft_c2 + 25, intLinha_1 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(3), intLeft_c2 + 10, intLinha_2)
        e.Graphics.DrawString("Aprovado", fonteLegenda, Brushes.Black, intLeft_c2 + 25, intLinha_2 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(6), intLeft_c2 + 10, intLinha_3)
        e.Graphics.DrawString("Reprovado", fonteLegenda, Brushes.Black, intLeft_c2 + 25, intLinha_3 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(7), intLeft_c2 + 100, intLinha_1)
        e.Graphics.DrawString("Suspenso", fonteLegenda, Brushes.Black, intLeft_c2 + 115, intLinha_1 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(5), intLeft_c2 + 100, intLinha_2)
        e.Graphics.DrawString("Pendente", fonteLegenda, Brushes.Black, intLeft_c2 + 115, intLinha_2 + 2)

        e.Graphics.DrawLine(Pens.Black, intLeft_c3 - 25, intLinha_1 - 20, intLeft_c3 - 25, intLinha_1 + 55)

        e.Graphics.DrawString("A", fonteTituloLegenda, Brushes.Black, intLeft_c3, intLinha_1 - 15)
        e.Graphics.DrawString("- Andamento:", fonteTituloLegenda, Brushes.Black, intLeft_c3 + 10, intLinha_1 - 15)
        e.Graphics.DrawImage(imglistStatus.Images(4), intLeft_c3 + 10, intLinha_1)
        e.Graphics.DrawString("Orçando", fonteLegenda, Brushes.Black, intLeft_c3 + 25, intLinha_1 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(7), intLeft_c3 + 10, intLinha_2)
        e.Graphics.DrawString("Em planejamento", fonteLegenda, Brushes.Black, intLeft_c3 + 25, intLinha_2 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(1), intLeft_c3 + 10, intLinha_3)
        e.Graphics.DrawString("Em Execução", fonteLegenda, Brushes.Black, intLeft_c3 + 25, intLinha_3 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(2), intLeft_c3 + 120, intLinha_1)
        e.Graphics.DrawString("Executado", fonteLegenda, Brushes.Black, intLeft_c3 + 135, intLinha_1 + 2)
        e.Graphics.DrawImage(imglistStatus.Images(3), intLeft_c3 + 120, intLinha_2)
        e.Graphics.DrawString("Projeto Finalizado", fonteLegenda, Brushes.Black, intLeft_c3 + 135, intLinha_2 + 2)
        ' Both fonts are created on every paint and disposed here, so nothing leaks between
        ' repaints.
        fonteTituloLegenda.Dispose()
        fonteLegenda.Dispose()
    End Sub


#End Region


    ''' <summary>
    ''' Does the same as double-clicking a row: it opens the release form for the current row only
    ''' when exactly one row is selected.
    ''' </summary>
    Private Sub btLiberarProjeto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btLiberarProjeto.Click
        If dtgResultado.SelectedRows.Count = 1 Then
            Dim protocolo As Int64 = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
            Dim protocolo_sub As Integer = dtgResultado.Item("Sub", dtgResultado.CurrentRow.Index).Value
            Dim situacao_projeto As String = dtgResultado.Item("Situação", dtgResultado.CurrentRow.Index).Value
            Dim situacao_orcamento As String = dtgResultado.Item("Sit.O.S.", dtgResultado.CurrentRow.Index).Value
            Dim frmLiberaProjeto As New frmOrdemServicoProjetoLiberar(protocolo, protocolo_sub, situacao_projeto, situacao_orcamento, Me)
            frmLiberaProjeto.ShowDialog(Me)
        End If
    End Sub


    ''' <summary>
    ''' Unlike the release actions, this only needs a current row, not exactly one selected row.
    ''' </summary>
    Private Sub bt_VisualizaOs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bt_VisualizaOs.Click
        If dtgResultado.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim protocolo As Int64 = dtgResultado.Item("Protocolo", dtgResultado.CurrentRow.Index).Value
        Dim protocolo_sub As Integer = dtgResultado.Item("Sub", dtgResultado.CurrentRow.Index).Value
        Dim id_class_comercial As String = dtgResultado.Item("Cód Class. Comer.", dtgResultado.CurrentRow.Index).Value.ToString

        ' Commercial class "20.08" opens the electrical-damage view of the OS; every other class
        ' opens the general OS view.
        If id_class_comercial <> "20.08" Then
            Dim frmOsVisualizacao As New frmOrdemServicoVisualizacao(protocolo, protocolo_sub)
            frmOsVisualizacao.ShowDialog(Me)
        Else
            Dim frmOsDanoEletricoVizu As New frmOrdemServicoVisualizacaoDanoEletrico(protocolo, protocolo_sub)
            frmOsDanoEletricoVizu.ShowDialog(Me)
        End If
    End Sub
End Class
