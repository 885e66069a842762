''' <summary>
''' Orders the file list by one column's text: dates (column 1 holds PictureDate.ToString)
''' chronologically, numbers numerically, any other text ignoring case. Descending reverses.
''' </summary>
Public Class ListViewComparer
    Implements IComparer

    Private iCol As Integer
    Private eSortOrder As SortOrder

    Public Sub New(ByVal iColumn As Integer, ByVal eOrder As SortOrder)
        iCol = iColumn
        eSortOrder = eOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim sX As String = CType(x, ListViewItem).SubItems(iCol).Text
        Dim sY As String = CType(y, ListViewItem).SubItems(iCol).Text
        Dim dblX, dblY As Double
        Dim dtX, dtY As Date
        Dim iResult As Integer
        If Double.TryParse(sX, dblX) AndAlso Double.TryParse(sY, dblY) Then
            iResult = dblX.CompareTo(dblY)
        ElseIf Date.TryParse(sX, dtX) AndAlso Date.TryParse(sY, dtY) Then
            iResult = Date.Compare(dtX, dtY)
        Else
            iResult = String.Compare(sX, sY, True)
        End If
        If eSortOrder = SortOrder.Descending Then iResult = -iResult
        Return iResult
    End Function
End Class
