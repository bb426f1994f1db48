''' <summary>
''' Treats two MXAction objects as equal when their Name values match regardless of case, so a
''' HashSet, Dictionary or LINQ set operation built with it keeps one entry per name; GetHashCode
''' hashes the lowercased name to agree with Equals.
''' </summary>
Public Class ActionComparer
    Implements IEqualityComparer(Of MXAction)
    Public Overloads Function Equals(ByVal x As MXAction, ByVal y As MXAction) As Boolean Implements IEqualityComparer(Of MXAction).Equals
        If Object.ReferenceEquals(x, y) Then Return True
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then Return False
        Return x.Name.ToLowerInvariant = y.Name.ToLowerInvariant
    End Function
    Public Overloads Function GetHashCode(ByVal obj As MXAction) As Integer Implements IEqualityComparer(Of MXAction).GetHashCode
        If Object.ReferenceEquals(obj, Nothing) Then Return 0
        Return If(obj.Name Is Nothing, 0, obj.Name.ToLowerInvariant.GetHashCode)
    End Function
End Class
