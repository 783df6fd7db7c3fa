''' <summary>
''' Cálculos de prazo dos relatórios de qualidade do atendimento.
''' </summary>
Public Class classRelatorio

    ''' <summary>
    ''' Tempo entre as duas datas no padrão do prazo: "HS" em horas, "DU" em dias úteis (sem sábados,
    ''' domingos e feriados cadastrados) e os demais ("DC") em dias corridos.
    ''' </summary>
    Public Shared Function GetQuantidadeHorasOuDias(ByVal pDataInicio As Date, ByVal pDataFim As Date, ByVal pTipoPadrao As String) As Double
        Select Case pTipoPadrao
            Case "HS"
                Return (pDataFim - pDataInicio).TotalHours
            Case "DU"
                Dim intDias As Integer = 0
                Dim dtmDia As Date = pDataInicio.Date.AddDays(1)
                Do While dtmDia <= pDataFim.Date
                    If dtmDia.DayOfWeek <> DayOfWeek.Saturday AndAlso dtmDia.DayOfWeek <> DayOfWeek.Sunday AndAlso Not Modulos.classPrincipal.VerificaFeriado(dtmDia) Then
                        intDias += 1
                    End If
                    dtmDia = dtmDia.AddDays(1)
                Loop
                Return intDias
            Case Else
                Return (pDataFim.Date - pDataInicio.Date).TotalDays
        End Select
    End Function

    ''' <summary>
    ''' Data de conclusão da vistoria (30.01.01) anterior desta ordem de serviço, na mesma unidade
    ''' consumidora; Nothing quando não houver.
    ''' </summary>
    Public Shared Function GetDataConclusaoVistoria(ByVal pProtocolo As Object, ByVal pSubProtocolo As Object, ByVal pIdUc As Object) As Date
        Dim rstVistoria As ADODB.Recordset = Modulos.classMySQL.ExecutarParametros("SELECT `data_conclusao` FROM `os` " &
            "WHERE `id` = ? AND `id_sub` < ? AND `id_uc` = ? AND `id_class_comercial` = '30.01.01' AND `data_conclusao` IS NOT NULL " &
            "ORDER BY `id_sub` DESC LIMIT 1", pProtocolo, pSubProtocolo, pIdUc)
        If rstVistoria.RecordCount = 0 Then Return Nothing
        Return rstVistoria.Fields("data_conclusao").Value
    End Function

End Class
