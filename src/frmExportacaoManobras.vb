' A Windows form exports switching manoeuvres in a date range to an Excel file. On load it sets
' the default dates and configures the save dialog. The export button checks the range, proposes a
' file name and calls Exportar only if the user confirms the dialog. Exportar builds one MySQL
' query across the two database names held in classPrincipal and reads it into an ADO recordset.
' It then copies the rows into a GemBox worksheet and saves it to the path chosen in the dialog.
Imports ADODB
Imports GemBox.Spreadsheet
Imports Modulos

Public Class frmExportacaoManobras
    ''' <summary>
    ''' Created once with the form, so the filter and title set on load still apply on every later
    ''' export.
    ''' </summary>
    Dim SaveFileDialog1 As New SaveFileDialog()

    Private Sub frmExportacaoManobras_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Inicializa datas
        dtpInicio.Value = New DateTime(Now.Year, Now.Month, 1)
        dtpFim.Value = Date.Today

        ' Configura o SaveFileDialog
        SaveFileDialog1.Filter = "Arquivos Excel (*.xlsx)|*.xlsx"
        SaveFileDialog1.Title = "Selecione a pasta para salvar o arquivo Excel"
        SaveFileDialog1.DefaultExt = "xlsx"
        SaveFileDialog1.AddExtension = True
    End Sub

    Private Sub btFechar_Click(sender As Object, e As EventArgs) Handles btFechar.Click
        Me.Close()
    End Sub

    Private Sub btExportar_Click(sender As Object, e As EventArgs) Handles btExportar.Click
        ' Only checks the order of the dates; an equal start and end is accepted and exports a
        ' single day.
        If dtpInicio.Value > dtpFim.Value Then
            MessageBox.Show("A data inicial não pode ser maior que a data final!", "Atenção", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Sugere um nome padrão para o arquivo
        SaveFileDialog1.FileName = "Relatorio_Manobras-" &
            Format(dtpInicio.Value, "MMyyyy") & "-" &
            Format(dtpFim.Value, "MMyyyy") & ".xlsx"

        ' Abre a janela de escolha do arquivo
        If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Exportar reads the target path from SaveFileDialog1.FileName, so it must run only
            ' after the dialog returns OK.
            Exportar()
        End If
    End Sub

    Private Sub Exportar()
        Dim strSQL As String = ""
        Dim rsTemp As New ADODB.Recordset
        Dim strBD_FatD As String = classPrincipal.strBD_FatD
        Dim strBD_FatWin As String = classPrincipal.strBD_FatWin

        ' The wait form is modeless, so the export runs while it is on screen; every exit path
        ' closes it.
        Dim msgAguarde As New Apoio.UI.frmAguarde("Aguarde! Gerando planilha...")
        msgAguarde.Show(Me)

        Try
            ' Monta o período de referência baseado na data inicial
            Dim anoMesRef As String = dtpInicio.Value.ToString("yyyyMM")

            ' The column aliases become the spreadsheet headers, because the header row copies
            ' each field name.
            strSQL = "SELECT "
            strSQL &= "`protocolo`.`id` AS `Solicitação`, "
            strSQL &= "`protocolo`.`id_un_seccionador` AS `Chave`, "
            strSQL &= "`uc`.`id` AS `ID_UC`, "
            strSQL &= "`uc`.`zlc` AS `ZLC`, "
            strSQL &= "'1' AS `Conjunto`, "
            strSQL &= "`uc`.`regiao` AS `Perímetro`, "
            strSQL &= "IF(`fat`.`numero_nota` IS NOT NULL, 'S', 'N') AS `Com Fatura`, "
            strSQL &= "`protocolo`.`data` AS `Início Manobra`, "
            strSQL &= "`protocolo`.`data_conclusao` AS `Final Manobra`, "
            ' Elapsed seconds from opening to conclusion, formatted as time; for example, 3725 s
            ' gives 01:02:05.
            strSQL &= "TIME_FORMAT(SEC_TO_TIME(TIMESTAMPDIFF(SECOND, `protocolo`.`data`, `protocolo`.`data_conclusao`)), '%H:%i:%s') AS `Tempo Manobra`, "
            strSQL &= "`protocolo`.`data` AS `Hora início atendimento`, "
            strSQL &= "`protocolo`.`data_atend_chegada` AS `Hora chegada ao local`, "
            strSQL &= "`protocolo`.`data_atend_fim_previsto` AS `Hora saída do local`, "
            strSQL &= "`protocolo`.`data` AS `Hora saída da empresa/Casa`, "
            strSQL &= "`protocolo`.`data_atend_fim` AS `Hora chegada empresa/Casa`, "
            strSQL &= "`uc`.`regiao` AS `Perímetro2`, "
            strSQL &= "COALESCE(`fat`.`consumo`, 0) AS `Consumo do mês`, "
            strSQL &= "`uc_faturamento`.`clas` AS `Código da Classe de Consumo`, "
            strSQL &= "`classe`.`descricao` AS `Classe de Consumo`, "
            ' The window functions aggregate over every result row of the same consumer unit
            ' without collapsing rows, so each row carries its unit's totals.
            strSQL &= "COUNT(*) OVER (PARTITION BY `uc`.`id`) AS `Soma de FIC`, "
            ' Adds the per-row manoeuvre times in seconds and converts the total back to time; the
            ' REPLACE strips a six-digit fractional part from the text.
            strSQL &= "REPLACE(SEC_TO_TIME(SUM(TIME_TO_SEC(`tempo_manobra_1`)) OVER (PARTITION BY `uc`.`id`)), '.000000', '') AS `Soma de DIC`, "
            strSQL &= "MAX(`tempo_manobra_1`) OVER (PARTITION BY `uc`.`id`) AS `DMIC`, "
            strSQL &= "`dec`.`id_dec_fec_origem` AS `Id_Origem`, "
            strSQL &= "`dec`.`nome_dec_fec_origem` AS `Origem`, "
            strSQL &= "`dec`.`id_dec_fec_tipo` AS `Id_Tipo`, "
            strSQL &= "`dec`.`nome_dec_fec_tipo` AS `Tipo`, "
            strSQL &= "`dec`.`id_dec_fec_causa` AS `Id_Causa`, "
            strSQL &= "`dec`.`nome_dec_fec_causa` AS `Causa`, "
            strSQL &= "`dec`.`id_dec_fec_detalhe` AS `Id_Subcausa`, "
            strSQL &= "`dec`.`nome_dec_fec_detalhe` AS `Descrição_Subcausa`, "
            strSQL &= "`motivo`.`id_motivo` AS `Id_Subcausas`, "
            strSQL &= "`motivo`.`descricao_motivo` AS `Subcausa`, "
            ' TMP is 20% of the seconds from opening to arrival, and TMD below is the remainder;
            ' for example, 1000 s gives 00:03:20 and 00:13:20.
            strSQL &= "SEC_TO_TIME(ROUND(TIMESTAMPDIFF(SECOND, `protocolo`.`data`, `protocolo`.`data_atend_chegada`) * 0.2)) AS `TMP`, "
            strSQL &= "SEC_TO_TIME(TIMESTAMPDIFF(SECOND, `protocolo`.`data`, `protocolo`.`data_atend_chegada`) - ROUND(TIMESTAMPDIFF(SECOND, `protocolo`.`data`, `protocolo`.`data_atend_chegada`) * 0.2)) AS `TMD` "

            ' Table names are prefixed with the database names from classPrincipal, which lets one
            ' query read both schemas.
            strSQL &= "FROM " & strBD_FatD & ".`uc` "

            ' Subquery com o protocolo
            strSQL &= "LEFT JOIN ( "
            strSQL &= "    SELECT "
            strSQL &= "        `uc`.`id_un_seccionador`, "
            strSQL &= "        `os`.`sequencia_os`, "
            strSQL &= "        `os`.`id`, "
            strSQL &= "        `os`.`id_sub`, "
            strSQL &= "        `os`.`id_sub_parent`, "
            strSQL &= "        `os`.`data`, "
            strSQL &= "        `os`.`data_agendamento`, "
            strSQL &= "        `os`.`data_projeto`, "
            strSQL &= "        `os`.`data_analise`, "
            strSQL &= "        `os`.`data_conclusao`, "
            strSQL &= "        `os`.`data_reprovacao`, "
            strSQL &= "        `os`.`data_cancelamento`, "
            strSQL &= "        `os`.`data_ocorrencia`, "
            strSQL &= "        `os`.`data_encaminhamento`, "
            strSQL &= "        `os`.`data_atend_liberado_inicio`, "
            strSQL &= "        `os`.`data_atend_alocacao`, "
            strSQL &= "        `os`.`data_atend_chegada`, "
            strSQL &= "        `os`.`data_atend_localizacao`, "
            strSQL &= "        `os`.`data_atend_desalocacao`, "
            strSQL &= "        `os`.`data_atend_fim_previsto`, "
            strSQL &= "        `os`.`data_atend_fim`, "
            ' tempo_manobra_1 ends at the predicted end time, unlike Tempo Manobra in the outer
            ' query, which ends at data_conclusao.
            strSQL &= "        TIME_FORMAT(SEC_TO_TIME(TIMESTAMPDIFF(SECOND, `os`.`data`, `os`.`data_atend_fim_previsto`)), '%H:%i:%s') AS `tempo_manobra_1`, "
            strSQL &= "        TIMESTAMPDIFF(MINUTE, `os`.`data`, `os`.`data_atend_fim_previsto`) / 60 AS `tempo_manobra` "
            strSQL &= "    FROM " & strBD_FatD & ".`os` "
            strSQL &= "    LEFT JOIN " & strBD_FatD & ".`uc` ON `os`.`id_uc` = `uc`.`id` "
            ' The start bound is 00:00:00, so an order opened exactly at midnight on the first day
            ' is included. The end bound includes the whole last day.
            strSQL &= "    WHERE `os`.`data` BETWEEN '" & Format(Convert.ToDateTime(dtpInicio.Value.Date & " 00:00:00"), "yyyy-MM-dd 00:00:00") & "' "
            strSQL &= "      AND '" & Format(Convert.ToDateTime(dtpFim.Value.Date & " 23:59:59"), "yyyy-MM-dd 23:59:59") & "' "
            ' Only orders with this commercial class code are treated as manoeuvres.
            strSQL &= "      AND `id_class_comercial` = '200.01' "
            strSQL &= "      AND `data_cancelamento` IS NULL "
            strSQL &= "      AND `data_reprovacao` IS NULL "
            ' Orders whose unit has no switch, whether the value is null or zero, are dropped
            ' here.
            strSQL &= "      AND COALESCE(`id_un_seccionador`, 0) <> 0 "
            ' Groups orders by switch and predicted end, so orders on the same switch with the
            ' same predicted end yield one protocolo row.
            strSQL &= "    GROUP BY `uc`.`id_un_seccionador`, `data_atend_fim_previsto` "
            strSQL &= "    ORDER BY `os`.`data`, `uc`.`id_un_seccionador` "
            ' Joining on the switch id gives each manoeuvre one row for every consumer unit fed by
            ' that switch.
            strSQL &= ") AS `protocolo` ON `protocolo`.`id_un_seccionador` = `uc`.`id_un_seccionador` "

            ' The cause and reason tables are left-joined, so a protocolo with no entry there
            ' still appears with empty columns.
            strSQL &= "LEFT JOIN " & strBD_FatD & ".`os_conclusao_dec_fec` AS `dec` ON `dec`.`protocolo` = `protocolo`.`id` "
            strSQL &= "LEFT JOIN " & strBD_FatD & ".`os_motivo_causas` AS `motivo` ON `motivo`.`protocolo` = `protocolo`.`id` "

            ' Subquery com os dados de faturamento
            strSQL &= "LEFT JOIN ( "
            strSQL &= "    SELECT "
            strSQL &= "        `numnf` AS `numero_nota`, "
            strSQL &= "        `anomes_fat`, "
            strSQL &= "        `unid_id`, "
            strSQL &= "        " & strBD_FatWin & ".`buscavaloritem`(`itensserv`, '0302010090') AS `consumo` "
            strSQL &= "    FROM " & strBD_FatWin & ".`nf` "
            ' anoMesRef is concatenated without quotes, so it is compared as a number in yyyyMM
            ' form.
            strSQL &= "    WHERE `anomes_fat` = " & anoMesRef & " "
            ' Only invoices with this flag value are joined.
            strSQL &= "      AND `flgmedfat` = 'N' "
            strSQL &= ") AS `fat` ON `uc`.`unid_id_fatwin` = `fat`.`unid_id` "

            strSQL &= "LEFT JOIN " & strBD_FatWin & ".`uc_faturamento` ON `uc`.`unid_id_fatwin` = `uc_faturamento`.`id` "
            strSQL &= "LEFT JOIN " & strBD_FatWin & ".`classe` ON `uc_faturamento`.`clas` = `classe`.`codigo` "
            ' This turns the protocolo left join into a filter, so units with no manoeuvre in the
            ' range are left out.
            strSQL &= "WHERE COALESCE(`protocolo`.`id_un_seccionador`, 0) <> 0 "
            strSQL &= "ORDER BY `protocolo`.`data`, `uc`.`id_un_seccionador`"

            ' A False result means the query failed and leads to the error branch; True with EOF
            ' means it succeeded with no rows.
            If classMySQL.Consultar(strSQL, rsTemp, True, True) Then
                If rsTemp.EOF Then
                    If Not msgAguarde.IsDisposed Then msgAguarde.Close()
                    MsgBox("Nenhum registro encontrado para o período selecionado.", vbInformation, "Informação")
                    Exit Sub
                End If

                ' Cria novo arquivo Excel
                Dim ef = New ExcelFile With {.DefaultFontName = "Calibri", .DefaultFontSize = 220}
                ef.Worksheets.Add("Relatório Manobras")

                ' Headers
                For i As Integer = 0 To rsTemp.Fields.Count - 1
                    ' A weight of 700 makes the header row bold.
                    ef.Worksheets(0).Cells(0, i).Style.Font.Weight = 700
                    ef.Worksheets(0).Cells(0, i).Value = rsTemp.Fields(i).Name
                Next

                ' Dados
                Do Until rsTemp.EOF
                    For i As Integer = 0 To rsTemp.Fields.Count - 1
                        ' AbsolutePosition is 1-based, so the first record goes to row 1, directly
                        ' below the header in row 0; DBNull becomes an empty string.
                        ef.Worksheets(0).Cells(CInt(rsTemp.AbsolutePosition.ToString), i).Value = If(IsDBNull(rsTemp.Fields(i).Value), "", rsTemp.Fields(i).Value)
                    Next
                    rsTemp.MoveNext()
                Loop

                ' Ajusta largura das colunas
                Dim ws = ef.Worksheets(0)
                ' CalculateMaxUsedColumns returns a count, so the loop runs from 0 to count minus
                ' 1.
                Dim lastColumn As Integer = ws.CalculateMaxUsedColumns()
                For i As Integer = 0 To lastColumn - 1
                    ws.Columns(i).AutoFit()
                Next

                ' The wait form is closed before the result message, so the message is not shown
                ' behind it.
                If Not msgAguarde.IsDisposed Then msgAguarde.Close()

                ' Salva o arquivo
                Try
                    Dim filename As String = "Relatorio-Manobras-" & Format(dtpInicio.Value, "") & "-" & Format(dtpFim.Value, "MMyyyy") & ".xlsx"
                    ' The file is written to the path chosen in the dialog; a write error is
                    ' caught here and reported separately from query errors.
                    ef.SaveXlsx(SaveFileDialog1.FileName)
                    MsgBox("Exportação concluída com sucesso!" & vbNewLine & vbNewLine &
                           "Total de registros: " & rsTemp.RecordCount, vbInformation, "Sucesso")
                Catch ex As Exception
                    MsgBox("Ocorreu um erro ao gravar o arquivo!" & vbNewLine & vbNewLine &
                           ex.Message, vbExclamation, "Erro")
                End Try

            Else
                If Not msgAguarde.IsDisposed Then msgAguarde.Close()
                MsgBox("Erro ao executar a consulta!", vbCritical, "Erro")
            End If

        Catch ex As Exception
            If Not msgAguarde.IsDisposed Then msgAguarde.Close()
            MsgBox("Erro ao exportar dados:" & vbNewLine & vbNewLine & ex.Message, vbCritical, "Erro")
        Finally
            ' The same close also appears on earlier exits; the IsDisposed check makes this repeat
            ' harmless, because a closed modeless form is disposed.
            If Not msgAguarde.IsDisposed Then msgAguarde.Close()
            ' State holds bit flags, so the open bit is tested; the recordset is closed only when
            ' it is open, because ADO raises an error when closing a recordset that is not open.
            If (rsTemp.State And ObjectStateEnum.adStateOpen) <> 0 Then rsTemp.Close()
        End Try
    End Sub

End Class
