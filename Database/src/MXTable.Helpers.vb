Partial Public Class MXTable
    Inherits DataTable

    ''' <summary>
    ''' The value, or Replacement when the value is Nothing or DBNull.
    ''' </summary>
    Private Shared Function IsNull(Value As Object, Replacement As Object) As Object
        If Value Is Nothing OrElse IsDBNull(Value) Then Return Replacement
        Return Value
    End Function

End Class
