''' <summary>
''' Holds one serializable indicator row whose fields, including value, period and year, are all
''' kept as strings.
''' </summary>
<System.Serializable()>
Public Class indicador

   Public Property codigo_conjunto() As String
   Public Property codigo_UC() As String
   Public Property sigla_indice() As String
   Public Property valor_indicador() As String
   Public Property periodo_competencia() As String
   Public Property ano_competencia() As String

End Class
