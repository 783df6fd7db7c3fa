Imports Apoio.UI
Imports Relatorio.UI
Imports Modulos
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class frmOrdemServicoVisualizacao
    Inherits System.Windows.Forms.Form

    Private Sub btImpTransferencia_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpTransferencia.Click
        Dim frmImpAguarde As New frmAguarde
        frmImpAguarde.Show(Me)

        Call modImpressao.ImprimirTranseferenciaTitularidade(txtProtocolo.Text, Me)
        ' The authorisation takes the unit id stored on the order with this protocol, not the
        ' form's id_uc field.
        Call modImpressao.ImprimirAutorizacaoTransferencia(classPrincipal.GetValorCampoTabela("id_uc", "os", "id=" & Val(txtProtocolo.Text), 0, True, ""), txtProtocolo.Text, Me)

        frmImpAguarde.Close()
    End Sub
    Private Sub btImpParcelamentoDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btImpParcelamentoDet.Click
        ' The agreement is printed only when an installment row with this protocol exists.
        Dim idParcelamento As Double = classPrincipal.GetValorCampoTabela("id", "os_parcela", "protocolo=" & Val(txtProtocolo.Text), 0, True, "")
        If idParcelamento > 0 Then
            Call modImpressao.ImprimirConclusaoParcelamento(Me, idParcelamento, False)
        End If
    End Sub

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
        Dim lNumProt As Long = Me.txtProtocolo.Text

        Dim frmImpAguarde As New frmAguarde
        frmImpAguarde.Show(Me)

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
        sSql &= " LEFT JOIN `tarifa_classe` ON `uc`.`id_classe_tarifaria` = `tarifa_classe`.`id`"

        sSql &= "  WHERE `uc`.`id` = " & id_uc & "; "

        If classMySQL.Consultar(sSql, Rst, True, True) Then
            If Rst.RecordCount > 0 Then
                Try
                    ' The report file must sit in the rel folder next to the executable. If it is
                    ' missing, the wait form is closed before leaving.
                    cryR.Load(My.Application.Info. _
                              DirectoryPath & "\rel\RelTermoOcorrenciaInspecao.rpt")
                Catch ex As Exception
                    MsgBox("Não foi possível localizar o arquivo `RelTermoOcorrenciaInspecao.rpt`!", 16)
                    frmImpAguarde.Close()
                    Exit Sub
                End Try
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

                If classMySQL.Consultar(sSql, RstTOIDet, True, True) Then
                    If RstTOIDet.RecordCount > 0 Then
                        ' The subreport gets its own recordset; it is left without a source only
                        ' when the unit is not found.
                        cryR.Subreports("subLevantamentoCarga").SetDataSource(RstTOIDet)
                    End If
                    RstTOIDet.Close()
                End If

                cryR.SetParameterValue("pProtocolo", lNumProt)

                Dim fRel As New frmRelatorio
                fRel.Text = "Termo de Ocorrência e Inspeção - TOI"
                fRel.cryRpt = cryR
                fRel.Show(Me)
            End If
            Rst.Close()
        Else
            MsgBox("Erro ao consultar!", 16)
        End If

        frmImpAguarde.Close()
    End Sub

End Class
