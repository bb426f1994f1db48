''' <summary>
''' Supplies two case-insensitive equality rules for MXColumn: one keyed on ColumnName and one on
''' ShortName, for hashed collections or LINQ set operations. Each pairs Equals with a hash of the
''' same lowercased text, so columns that compare equal land in the same bucket.
''' </summary>
Public Class ColumnNameComparer
    Implements IEqualityComparer(Of MXColumn)
    Public Overloads Function Equals(ByVal x As MXColumn, ByVal y As MXColumn) As Boolean Implements IEqualityComparer(Of MXColumn).Equals
        If Object.ReferenceEquals(x, y) Then Return True
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then Return False
        Return x.ColumnName.ToLowerInvariant = y.ColumnName.ToLowerInvariant
    End Function
    Public Overloads Function GetHashCode(ByVal obj As MXColumn) As Integer Implements IEqualityComparer(Of MXColumn).GetHashCode
        If Object.ReferenceEquals(obj, Nothing) Then Return 0
        Return If(obj.ColumnName Is Nothing, 0, obj.ColumnName.ToLowerInvariant.GetHashCode)
    End Function
End Class

Public Class ColumnShortNameComparer
    Implements IEqualityComparer(Of MXColumn)
    Public Overloads Function Equals(ByVal x As MXColumn, ByVal y As MXColumn) As Boolean Implements IEqualityComparer(Of MXColumn).Equals
        If Object.ReferenceEquals(x, y) Then Return True
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then Return False
        ' Two missing short names count as equal, but a missing and a present one never match; for
        ' example "Id" equals "ID", while Nothing equals only Nothing.
        Return If(x.ShortName Is Nothing, y.ShortName Is Nothing, y.ShortName IsNot Nothing AndAlso x.ShortName.ToLowerInvariant = y.ShortName.ToLowerInvariant)
    End Function
    Public Overloads Function GetHashCode(ByVal obj As MXColumn) As Integer Implements IEqualityComparer(Of MXColumn).GetHashCode
        If Object.ReferenceEquals(obj, Nothing) Then Return 0
        ' Every null short name hashes to 0, which keeps the hash consistent with Equals treating
        ' any two null short names as equal.
        Return If(obj.ShortName Is Nothing, 0, obj.ShortName.ToLowerInvariant.GetHashCode)
    End Function
End Class
