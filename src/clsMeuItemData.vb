''' <summary>
''' Pairs any value with a description and returns the description from ToString, so controls that
''' list items by ToString show the text.
''' </summary>
Public Class clsMeuItemData

   ' Variaveis de ambiente
   Public pobjValor As Object
   Public pstrDescricao As String

   Public Sub New(ByVal aobjNovoValor As Object, ByVal astrNovaDescricao As String)

      pobjValor = aobjNovoValor
      pstrDescricao = astrNovaDescricao

   End Sub

   Public Overrides Function ToString() As String

      Return pstrDescricao

   End Function

End Class
