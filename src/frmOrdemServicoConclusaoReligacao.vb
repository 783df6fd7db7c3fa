Imports Modulos

''' <summary>
''' Conclusão da religação (30.02.01 e 30.02.02): grava na conclusão a leitura do medidor, como a
''' verificação de leitura, e religa a UC aqui e no faturamento.
''' </summary>
Public Class frmOrdemServicoConclusaoReligacao
    Inherits frmOrdemServicoConclusaoVerifLeitura

    Public Sub New(ByVal pProtocolo As Long, ByVal pSubProtocolo As Integer)
        MyBase.New(pProtocolo, pSubProtocolo)
        Me.Text = "Religação de Unidade Consumidora: Conclusão de Ordem de Serviço"
    End Sub

    Protected Overrides Sub AtualizarUnidade(ByVal pIdUc As Integer, ByVal pIdConsumidor As Integer)
        If pIdUc = 0 Then Exit Sub

        classPrincipal.SalvarAuditoria("uc", pIdUc, "O", protocolo, sub_protocolo, txtCodigoComercial.Text, "")
        classMySQL.ExecutarParametros("UPDATE `uc` SET `situacao` = 'L', `data_corte` = NULL, `data_desligamento` = NULL WHERE `id` = ?", pIdUc)
        classPrincipal.SalvarAuditoria("uc", pIdUc, "U", protocolo, sub_protocolo, txtCodigoComercial.Text, "")

        ' Atualiza a situação da unidade e o histórico dela no faturamento
        modFatwin.FW_AtualizaSituacaoUnidade(pIdUc, "L", dtpDataConclusao.Value)
        classFatWin.FW_AtualizaHistoricoUnidade(pIdUc, "[" & Format(dtpDataConclusao.Value, "dd/MM/yyyy") & "]: RELIGADO: " & protocolo & "/" & sub_protocolo)

        classPrincipal.GravarHistoricoOs("UC RELIGADA", pIdUc, pIdConsumidor, 0, protocolo, sub_protocolo)
    End Sub
End Class
