Imports Apoio.UI
Imports Relatorio.UI
Imports Modulos
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrdemServicoVisualizacao
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the wait form owned by this form while the two transfer documents are produced one
    ''' after the other, and closes it only after both print calls return.
    ''' </summary>
    Private Sub btImpTransferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpTransferencia.Click
        Dim frmImpAguarde As New frmAguarde
        frmImpAguarde.Show(Me)

        ' The protocol is passed as the raw text of txtProtocolo, which LocalizarSolicitacao fills
        ' with os_id.
        Call modImpressao.ImprimirTranseferenciaTitularidade(txtProtocolo.Text, Me)
        ' The authorisation takes the unit id stored on the order with this protocol, not the
        ' form's id_uc field.
        Call modImpressao.ImprimirAutorizacaoTransferencia(classPrincipal.GetValorCampoTabela("id_uc", "os", "id=" & Val(txtProtocolo.Text), 0, True, ""), txtProtocolo.Text, Me)

        ' On this path the wait form is closed only after both prints have returned.
        frmImpAguarde.Close()
    End Sub
    ''' <summary>
    ''' Reads the protocol from txtProtocolo, while btImpParcelamento uses os_id. Both come from the
    ''' same order, because LocalizarSolicitacao writes os_id into txtProtocolo.
    ''' </summary>
    Private Sub btImpParcelamentoDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpParcelamentoDet.Click
        ' The agreement is printed only when an installment row with this protocol exists.
        Dim idParcelamento As Double = classPrincipal.GetValorCampoTabela("id", "os_parcela", "protocolo=" & Val(txtProtocolo.Text), 0, True, "")
        ' A missing row gives 0, so nothing is printed and no message is shown. btImpParcelamento
        ' warns the user in that case.
        If idParcelamento > 0 Then
            Call modImpressao.ImprimirConclusaoParcelamento(Me, idParcelamento, False)
        End If
    End Sub

    ''' <summary>
    ''' Passes the order's history text and the request description, not the reason text, to the
    ''' cut-notice print.
    ''' </summary>
    Private Sub btImpOsAvisoCorte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpOsAvisoCorte.Click
        Dim frmImpAguarde As New frmAguarde
        frmImpAguarde.Show(Me)

        ' The unit data is read from uc_nova_ligacao for a new connection and from uc otherwise.
        modImpressao.ImprimeOS_Aviso_Corte(os_id, id_uc, txtHistorico.Text, txtDescrSolicitacao.Text, Me, False, os_id_sub, IIf(uc_nova_ligacao, "uc_nova_ligacao", "uc"), False, "")

        frmImpAguarde.Close()
    End Sub

    ''' <summary>
    ''' Prints the inspection report: unit data in the main report, surveyed load in a subreport.
    ''' </summary>
    Private Sub btImpTOI_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpTOI.Click
        Dim cryR As New ReportDocument
        Dim sSql As String = ""
        Dim Rst As New ADODB.Recordset
        Dim RstTOIDet As New ADODB.Recordset
        ' Option Strict is off here, so the protocol text is converted to a number implicitly.
        ' Text that is not numeric throws at this line, before any wait form has been created.
        Dim lNumProt As Long = Me.txtProtocolo.Text

        Dim frmImpAguarde As New frmAguarde
        frmImpAguarde.Show(Me)

        ' id_uc is set by LocalizarSolicitacao from the order. This report always reads the uc
        ' table, even when TabelaUC would select uc_nova_ligacao.
        sSql = ""
        sSql &= "SELECT " & vbNewLine
        sSql &= " `uc`.`id`, " & vbNewLine
        sSql &= " `uc`.`zlc`, " & vbNewLine
        sSql &= " `uc`.`tipo_fase`, " & vbNewLine
        sSql &= " `tarifa_classe`.`descricao_classe` AS `classe`, " & vbNewLine
        sSql &= " `uc`.`grupo`, " & vbNewLine
        sSql &= " `uc`.`situacao`, " & vbNewLine
        sSql &= " `uc`.`id_consumidor`, " & vbNewLine
        sSql &= " `uc`.`nome`, " & vbNewLine
        sSql &= " `uc`.`cpf_cnpj`, " & vbNewLine
        sSql &= " `uc`.`rg`, " & vbNewLine
        sSql &= " `uc`.`cep`, " & vbNewLine
        sSql &= " `uc`.`endereco`, " & vbNewLine
        sSql &= " `uc`.`cidade`, " & vbNewLine
        sSql &= " `uc`.`bairro`,  " & vbNewLine
        sSql &= " `uc`.`uf`, " & vbNewLine
        sSql &= " `uc`.`complemento`,  " & vbNewLine
        sSql &= " `uc`.`numero`,   " & vbNewLine
        sSql &= " `empresa`.`logotipo` " & vbNewLine
        sSql &= " FROM `uc` " & vbNewLine
        ' Every empresa row is joined to the unit only to bring the logo in. With no empresa row
        ' the unit still comes back with a null logotipo, and with several rows the unit repeats
        ' once per row.
        sSql &= " LEFT JOIN `empresa` ON 1 = 1 " & vbNewLine
        ' This is a LEFT JOIN, so a unit with no tariff class or an unknown class still returns a
        ' row, with classe null.
        sSql &= " LEFT JOIN `tarifa_classe` ON `uc`.`id_classe_tarifaria` = `tarifa_classe`.`id`"

        sSql &= "  WHERE `uc`.`id` = " & id_uc & "; "

        ' A failed query shows an error. A query that succeeds but finds no unit shows nothing,
        ' and both cases fall through to closing the wait form.
        If classMySQL.Consultar(sSql, Rst, True, True) Then
            If Rst.RecordCount > 0 Then
                Try
                    ' The report file must sit in the rel folder next to the executable. If it is
                    ' missing, the wait form is closed before leaving.
                    cryR.Load(My.Application.Info. _
                              DirectoryPath & "\rel\RelTermoOcorrenciaInspecao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelTermoOcorrenciaInspecao.rpt`!", 16)
                    Rst.Close()
                    frmImpAguarde.Close()
                    Exit Sub
                End Try
                ' The main report is bound to the unit recordset before the subreport query runs,
                ' so this binding holds even if the subreport query fails.
                cryR.SetDataSource(Rst)

                sSql = ""
                sSql &= "SELECT " & vbNewLine
                sSql &= " `uc`.`nome`, " & vbNewLine
                sSql &= " `carga_det`.`descricao`, " & vbNewLine
                sSql &= " `carga_det`.`quantidade`, " & vbNewLine
                sSql &= " `carga_det`.`potencia_unitario`, " & vbNewLine
                sSql &= " `carga_det`.`potencia_total` " & vbNewLine
                sSql &= " FROM `uc` " & vbNewLine
                ' Both LEFT JOINs keep one row with the unit's name even when no load survey
                ' exists, so RecordCount is above zero whenever the unit exists. The load columns
                ' are then null.
                sSql &= " LEFT JOIN `carga`     ON `uc`.`id`    = `carga`.`id_uc` " & vbNewLine
                sSql &= " LEFT JOIN `carga_det` ON `carga`.`id` = `carga_det`.`id`" & vbNewLine
                sSql &= " WHERE `uc`.`id` = " & id_uc & "; "

                ' If this query fails, the report is still shown, with the subreport left unbound.
                If classMySQL.Consultar(sSql, RstTOIDet, True, True) Then
                    If RstTOIDet.RecordCount > 0 Then
                        ' The subreport gets its own recordset; it is left without a source only
                        ' when the unit is not found.
                        cryR.Subreports("subLevantamentoCarga").SetDataSource(RstTOIDet)
                    End If
                    RstTOIDet.Close()
                End If

                ' pProtocolo takes the number read from the form's protocol text, not the unit id.
                cryR.SetParameterValue("pProtocolo", lNumProt)

                Dim fRel As New frmRelatorio
                fRel.Text = "Termo de Ocorrência e Inspeção - TOI"
                ' The report document is handed to the viewer form, which is shown modeless with
                ' this form as owner.
                fRel.cryRpt = cryR
                fRel.Show(Me)
            End If
            Rst.Close()
        Else
            MsgBox("Erro ao consultar!", 16)
        End If

        ' Every path except the missing-file branch reaches this line. That branch closes the wait
        ' form itself before it exits.
        frmImpAguarde.Close()
    End Sub

#Region "Impressões e consultas da barra"
    ''' <summary>A tabela da UC da OS: uc_nova_ligacao enquanto a UC não está ligada.</summary>
    Private ReadOnly Property TabelaUC As String
        Get
            ' Both branches are constants, so IIf evaluating both does no harm. uc_nova_ligacao is
            ' true when LocalizarSolicitacao read 1 from the order's uc_nova_ligacao column.
            Return IIf(uc_nova_ligacao, "uc_nova_ligacao", "uc")
        End Get
    End Property

    ''' <summary>
    ''' One button and three menu items share this handler, so each prints the same request document
    ''' from the request description and the reason text.
    ''' </summary>
    Private Sub btImpSolicitacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpSolicitacao.Click, mnuImpLigacaoNova.Click, mnuDesligamentoPedido.Click, mnuDesligamentoProgramado.Click
        modImpressao.ImprimeOS(os_id, id_uc, txtDescrSolicitacao.Text, txtMotivo.Text, Me, False, os_id_sub, TabelaUC, False, "")
    End Sub

    Private Sub btImpReclamacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpReclamacao.Click, mnuReclamacaoTensaoFornec.Click
        modImpressao.ImprimirReclamacao(Me, os_id, os_id_sub, False)
    End Sub

    ''' <summary>
    ''' Five sources share this handler. Each prints the sketch for the order's unit from the table
    ''' TabelaUC picks.
    ''' </summary>
    Private Sub btImpCroqui_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpCroqui.Click, mnuCroquiOrdem.Click, mnuCroquiVerifiLeit.Click, mnuCroquiAfericaoMed.Click, mnuCroquiTrocaMed.Click
        modImpressao.ImprimeCroquiOS(os_id, os_id_sub, id_uc, Me, False, TabelaUC)
    End Sub

    Private Sub btImpContratoNovaLigacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpContratoNovaLigacao.Click, mnuContratoNovaLigacao.Click
        modImpressao.ImprimirContratoNovaLigacao(Me, False, id_uc, TabelaUC, "consumidor")
    End Sub

    Private Sub btImpVistoria_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpVistoria.Click, mnuVistoria.Click
        ' Uses the same print routine as btImpSolicitacao_Click, with the fixed title "Vistoria"
        ' first and the request description in the reason slot.
        modImpressao.ImprimeOS(os_id, id_uc, "Vistoria", txtDescrSolicitacao.Text, Me, False, os_id_sub, TabelaUC, False, "")
    End Sub

    Private Sub btImpAcompanhamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpAcompanhamento.Click, mnuAcompTrocaMed.Click
        modImpressao.ImprimirRegistroDeAcompanhamentoDeServicoDeTrocaDeMedidor(Me, id_uc, os_id, os_id_sub)
    End Sub

    Private Sub btImpCargaInstalada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpCargaInstalada.Click
        ' rbConsumidor is checked by LocalizarSolicitacao when the order has a consumer, so orders
        ' without one print as "Reclamante".
        modImpressao.ImprimeCargaInstalada(os_id, id_uc, "Carga Instalada", txtDescrSolicitacao.Text, Me, False, os_id_sub, IIf(rbConsumidor.Checked, "Consumidor", "Reclamante"), TabelaUC)
    End Sub

    Private Sub btImpParcelamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpParcelamento.Click
        ' Looks up the installment row by os_id. A result of 0, meaning no row, falls to the
        ' warning below.
        Dim idParcelamento As Double = classPrincipal.GetValorCampoTabela("id", "os_parcela", "protocolo=" & os_id, 0, True, "")
        If idParcelamento > 0 Then
            modImpressao.ImprimirConclusaoParcelamento(Me, idParcelamento, False)
        Else
            MsgBox("Esta OS não tem parcelamento!", MsgBoxStyle.Exclamation, classPrincipal.strTituloMensagem)
        End If
    End Sub

    Private Sub btImpLaudoDanoEletrico_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpLaudoDanoEletrico.Click, mnuReclamacaoDanoEletrico.Click
        ' The electrical-damage forms in this region are opened modeless with this form as owner
        ' and take only the order key.
        Dim frm As New frmDanoEletricoLaudo(os_id, os_id_sub)
        frm.Show(Me)
    End Sub

    Private Sub btImpAnalisePerturbacaoPeriodo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btImpAnalisePerturbacaoPeriodo.Click
        Dim frm As New frmDanoEletricoAnalisePerturbacaoPeriodo(os_id, os_id_sub)
        frm.Show(Me)
    End Sub

    Private Sub mnuVistoriaUnidadeConsumidora_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuVistoriaUnidadeConsumidora.Click
        Dim frm As New frmDanoEletricoVistoriaAUnidadeConsumidora(os_id, os_id_sub)
        frm.Show(Me)
    End Sub

    Private Sub btHistoricoOS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btHistoricoOS.Click
        ' This switches to the history tab, the same tab btSalvar_Click shows after writing a
        ' justification.
        TabControl1.SelectedTab = TabPage2
    End Sub

    Private Sub btVerAgendamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerAgendamento.Click
        Dim frm As New frmOrdemServicoAgenda(os_id, os_id_sub)
        ' The schedule and allocation views open modally, so this form waits until they are
        ' closed.
        frm.ShowDialog(Me)
    End Sub

    Private Sub btVerAlocacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerAlocacao.Click
        Dim frm As New frmOrdemServicoConsMovto(os_id, os_id_sub)
        frm.ShowDialog(Me)
    End Sub

    ''' <summary>Mostra a data, o usuário e o motivo dos registros de pTabela (os_cancelamento ou os_reprovacao) da OS.</summary>
    Private Sub MostrarMotivos(ByVal pTabela As String, ByVal pTitulo As String)
        ' The table name is concatenated into the SQL, while the order key goes in as parameters.
        ' The two callers pass fixed table names. The LEFT JOIN keeps records whose user no longer
        ' exists, and their user name prints as empty.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `t`.`motivo`, `t`.`data_hora`, `u`.`nome` FROM `" & pTabela & "` `t` LEFT JOIN `usuarios` `u` ON `u`.`id` = `t`.`id_usuario` WHERE `t`.`protocolo` = ? AND `t`.`sub_protocolo` = ? ORDER BY `t`.`data_hora`", os_id, os_id_sub)
        Dim strTexto As String = ""
        Do Until rs.EOF
            ' Each record adds a date and user line, then the reason, then a blank line, for
            ' example "05/03/2021 14:30 - Ana", then "Endereço não localizado", then an empty
            ' line.
            strTexto &= Format(rs.Fields("data_hora").Value, "dd/MM/yyyy HH:mm") & " - " & rs.Fields("nome").Value.ToString & vbCrLf & rs.Fields("motivo").Value.ToString & vbCrLf & vbCrLf
            rs.MoveNext()
        Loop
        ' An empty text means no rows were found, so the title is shown in lower case inside a
        ' "none found" message.
        MsgBox(IIf(strTexto = "", "Nenhum registro de " & pTitulo.ToLower & " para esta OS.", strTexto), MsgBoxStyle.Information, pTitulo & " - OS " & os_id & "-" & os_id_sub)
    End Sub

    Private Sub btVerCancelamento_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerCancelamento.Click
        MostrarMotivos("os_cancelamento", "Cancelamento")
    End Sub

    Private Sub btVerReprovacao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerReprovação.Click
        MostrarMotivos("os_reprovacao", "Reprovação")
    End Sub

    Private Sub btVerConclusao_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btVerConclusao.Click
        ' Rows are ordered by sequencia descending and only the first is read, so the latest
        ' conclusion is the one shown.
        Dim rs As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `data`, `historico`, `justificativa` FROM `os_conclusao` WHERE `id` = ? AND `id_sub` = ? ORDER BY `sequencia` DESC", os_id, os_id_sub)
        ' An order with no conclusion row stops here and leaves the conclusion tab unchanged.
        If rs.EOF Then
            MsgBox("Esta OS não foi concluída.", MsgBoxStyle.Information, classPrincipal.strTituloMensagem)
            Exit Sub
        End If
        txtHistoricoConclusao.Text = Format(rs.Fields("data").Value, "dd/MM/yyyy HH:mm") & " - " & rs.Fields("historico").Value.ToString
        Txt_Os_Conclusao.Text = rs.Fields("justificativa").Value.ToString
        TabControl1.SelectedTab = TabPage3
    End Sub

    ''' <summary>Grava a justificativa digitada no histórico da OS.</summary>
    Private Sub btSalvar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btSalvar.Click
        ' A justification made only of spaces is rejected, and focus returns to the field.
        If txtJustificativa.Text.Trim = "" Then
            MsgBox("Informe a justificativa!", MsgBoxStyle.Exclamation, "Informação requerida")
            txtJustificativa.Select()
            Exit Sub
        End If
        ' The last argument is "1" for a new-connection unit and "0" otherwise. The uc, consumer
        ' and order values come from the last LocalizarSolicitacao run.
        classPrincipal.GravarHistoricoOs("JUSTIFICATIVA: " & txtJustificativa.Text.Trim, id_uc, id_consumidor, 0, os_id, os_id_sub, IIf(uc_nova_ligacao, "1", "0"))
        txtJustificativa.Clear()
        ' Reloading the order refills the history list, so the entry just written appears before
        ' the history tab is shown.
        LocalizarSolicitacao()
        TabControl1.SelectedTab = TabPage2
    End Sub
#End Region

End Class
