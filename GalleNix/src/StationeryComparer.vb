''' <summary>
''' Compares stationery items by name, ignoring case, so "Pen" equals "PEN"; Equals and GetHashCode
''' both lowercase with the invariant culture, so equal items share a hash.
''' </summary>
Public Class StationeryComparer
    Implements IEqualityComparer(Of StationeryItem)
    Public Overloads Function Equals(x As StationeryItem, y As StationeryItem) As Boolean Implements IEqualityComparer(Of StationeryItem).Equals
        'Handle null
        If Object.ReferenceEquals(x, y) Then
            Return True
        End If
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
            Return False
        End If
        ' VB's = treats Nothing and "" alike, so items with empty names never match unless they
        ' are the same reference.
        If x.Name = Nothing OrElse y.Name = Nothing Then
            Return False
        End If
        Return x.Name.ToLowerInvariant = y.Name.ToLowerInvariant()
    End Function
    Public Overloads Function GetHashCode(obj As StationeryItem) As Integer Implements IEqualityComparer(Of StationeryItem).GetHashCode
        'Handle null
        If Object.ReferenceEquals(obj, Nothing) Then Return 0
        Return If(obj.Name Is Nothing, 0, obj.Name.ToLowerInvariant().GetHashCode())
    End Function


End Class
