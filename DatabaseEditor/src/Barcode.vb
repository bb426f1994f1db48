''' <summary>
''' A barcode format string: a sequence of fixed characters and "%%" codes (for example
''' "%%+!CHK" or "%%!AL"), parsed into its parts and written back in normal form.
''' </summary>
Public Class Barcode

    Public Enum BarcodeTypeEnum
        IMlike
        XMlike
    End Enum

    Private Const CODE_MARK As String = "%%"
    Private ReadOnly m_Parts As New List(Of String)

    Public ReadOnly Property BarcodeType As BarcodeTypeEnum

    Public Sub New(ByVal Text As String, ByVal BarcodeType As BarcodeTypeEnum, ByRef Database As MXDatabase)
        Me.BarcodeType = BarcodeType
        Dim Position As Integer = 0
        While Position < Text.Length
            Dim NextCode As Integer = Text.IndexOf(CODE_MARK, Position + If(Text.Substring(Position).StartsWith(CODE_MARK), CODE_MARK.Length, 0), StringComparison.Ordinal)
            If NextCode < 0 Then NextCode = Text.Length
            Dim Part As String = Text.Substring(Position, NextCode - Position)
            If Part = CODE_MARK Then Throw New FormatException("Empty barcode code at position " & Position)
            m_Parts.Add(Part)
            Position = NextCode
        End While
    End Sub

    Public Overrides Function ToString() As String
        Return String.Concat(m_Parts)
    End Function

End Class
