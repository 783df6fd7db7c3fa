''' <summary>
''' Ordena as linhas de um ListView pela coluna SortColumn, no sentido Order; números comparam pelo valor.
''' </summary>
Public Class ListViewColumnSorter
    Implements System.Collections.IComparer

    Public Property SortColumn As Integer = 0
    Public Property Order As SortOrder = SortOrder.None

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' With Order None every pair compares equal, so this column imposes no order.
        If Order = SortOrder.None Then Return 0
        ' SortColumn must index a subitem of every item compared.
        Dim strX As String = CType(x, ListViewItem).SubItems(SortColumn).Text
        Dim strY As String = CType(y, ListViewItem).SubItems(SortColumn).Text
        Dim dblX, dblY As Double
        Dim intResultado As Integer
        ' Numeric order applies only when both texts parse. "10" against "9" gives 10 > 9, but
        ' "10" against "abc" falls back to text.
        If Double.TryParse(strX, dblX) AndAlso Double.TryParse(strY, dblY) Then
            intResultado = dblX.CompareTo(dblY)
        Else
            intResultado = String.Compare(strX, strY, StringComparison.CurrentCultureIgnoreCase)
        End If
        ' Descending simply negates the ascending result.
        Return If(Order = SortOrder.Ascending, intResultado, -intResultado)
    End Function

End Class
