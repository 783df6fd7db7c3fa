Namespace Global.Modulos

    ''' <summary>Integração com o banco do faturamento (strBD_FatWin).</summary>
    Public Class classFatWin

        ''' <summary>O valor da configuração do faturamento (tabela configuracoes), ou "" sem ela.</summary>
        Public Shared Function FW_GetConfig(ByVal pNome As String) As String
            Return classPrincipal.GetConfig(pNome, "", classPrincipal.strBD_FatWin, "")
        End Function

        ''' <summary>Acrescenta a mensagem ao histórico da unidade consumidora no faturamento.</summary>
        Public Shared Sub FW_AtualizaHistoricoUnidade(ByVal pIdUc As Long, ByVal pMensagem As String)
            Try
                Dim rstUc As ADODB.Recordset = classMySQL.ExecutarParametros("SELECT `unid_id_fatwin`, `grupo` FROM `uc` WHERE `id` = ?", pIdUc)
                If rstUc.RecordCount > 0 Then
                    MelreLia.modImpressaoFatD.atualizaHistoricoFatwin(classPrincipal.ValidarCampo(rstUc.Fields("unid_id_fatwin"), 0), classPrincipal.ValidarCampo(rstUc.Fields("grupo"), ""), pMensagem)
                End If
            Catch ex As Exception
                classPrincipal.GravaErro("[FW_ATUALIZAHISTORICOUNIDADE] " & ex.Message, "")
            End Try
        End Sub

    End Class

End Namespace
