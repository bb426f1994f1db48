' Stores text through a reversible character filter built from a StreamWriter and StreamReader
' pair nested in MXDatabase. FilterWriter replaces each control character below 32, other than
' tab, line feed and carriage return, with the character 9216 code points higher before it reaches
' the stream. FilterReader subtracts 9216 from characters 9216 to 9247 as they are read. Each
' class sends its overrides through its own fixChar, fixString and fixBlock helpers, and the two
' classes share no state, so they agree only through the matching offset. Most control characters
' come back after a write and read, but character 27 is read back as 9243.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Text
Imports System.Transactions
Imports DevExpress.Utils
Imports Localisation
Imports GalleNix
Imports SqlParser
Imports Text_Editor

Partial Public Class MXDatabase
    Inherits DataSet

#Region "Nested type: FilterReader"

    ''' <summary>
    ''' Decodes text written by FilterWriter. Symbol characters from 9216 to 9247, except 9243, are
    ''' shifted down by 9216 back into control characters.
    ''' </summary>
    Friend Class FilterReader
        Inherits StreamReader
        Public Sub New(ByVal stream As Stream, ByVal encoding As System.Text.Encoding)
            MyBase.New(stream, encoding)
        End Sub

        ''' <summary>
        ''' Peek returns -1 when nothing is available, and the Integer overload of fixChar passes
        ''' negative values through, so that signal is kept.
        ''' </summary>
        Public Overrides Function Peek() As Integer
            Return fixChar(MyBase.Peek())
        End Function

        ''' <summary>
        ''' As with Peek, the end-of-stream value -1 is returned unchanged.
        ''' </summary>
        Public Overrides Function Read() As Integer
            Return fixChar(MyBase.Read())
        End Function

        ''' <summary>
        ''' Only the characters actually read are decoded: value is the number filled, so Math.Min
        ''' limits the pass to index through index+value-1. At end of stream value is 0 and the
        ''' buffer is left untouched.
        ''' </summary>
        Public Overrides Function Read(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer) As Integer
            Dim value As Integer
            value = MyBase.Read(buffer, index, count)
            fixBlock(buffer, index, Math.Min(count, value))
            Return value
        End Function

        ''' <summary>
        ''' ReadBlock can return fewer than count characters near the end, and the same Math.Min
        ''' guard keeps stale buffer contents past the filled range from being shifted.
        ''' </summary>
        Public Overrides Function ReadBlock(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer) As _
            Integer
            Dim value As Integer
            value = MyBase.ReadBlock(buffer, index, count)
            fixBlock(buffer, index, Math.Min(count, value))
            Return value
        End Function

        ''' <summary>
        ''' ReadLine returns Nothing at end of stream, which fixString passes back unchanged.
        ''' </summary>
        Public Overrides Function ReadLine() As String
            Return fixString(MyBase.ReadLine())
        End Function

        Public Overrides Function ReadToEnd() As String
            Return fixString(MyBase.ReadToEnd())
        End Function

        ''' <summary>
        ''' Decodes count characters in place, starting at index; a count of 0 leaves the loop
        ''' empty.
        ''' </summary>
        Friend Shared Sub fixBlock(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer)
            For i As Integer = index To index + count - 1
                buffer(i) = fixChar(buffer(i))
            Next
        End Sub

        ''' <summary>
        ''' Scans for the first character that needs shifting and returns the original instance when
        ''' none does, so unchanged text needs no allocation. Otherwise it copies the whole string
        ''' and decodes every character of the copy.
        ''' </summary>
        Friend Shared Function fixString(ByVal value As String) As String
            If value Is Nothing Then Return value
            For Each c As Char In value
                If Not isValid(c) Then
                    Dim t As Char() = value.ToCharArray()
                    For i As Integer = 0 To t.Length - 1
                        t(i) = fixChar(t(i))
                    Next
                    Return New String(t)
                End If
            Next
            Return value
        End Function

        ''' <summary>
        ''' True means the character is kept as it is; False means fixChar will subtract 9216.
        ''' </summary>
        Friend Shared Function isValid(ByVal value As Char) As Boolean
            Select Case True
                ' Characters outside 9216 to 9247 are kept, and 9243 as well: it is
                ' EditorManager's stored ABML escape, so it is never shifted back.
                Case AscW(value) < 9216, AscW(value) > 9247
                Case AscW(value) = 9243
                Case Else
                    Return False
            End Select
            Return True
        End Function

        ''' <summary>
        ''' For example 9217 becomes 1 and 9247 becomes 31, while 65 and 9243 are returned
        ''' unchanged.
        ''' </summary>
        Friend Shared Function fixChar(ByVal value As Char) As Char
            If Not isValid(value) Then value = ChrW(AscW(value) - AscW(ChrW(9216)))
            Return value
        End Function

        ''' <summary>
        ''' Serves Peek and Read, whose Integer results use negative values for end of stream.
        ''' Non-negative values are converted to a Char, decoded and converted back.
        ''' </summary>
        Friend Shared Function fixChar(ByVal value As Integer) As Integer
            If value < 0 Then Return value
            Return AscW(fixChar(ChrW(value)))
        End Function
    End Class

#End Region

#Region "Nested type: FilterWriter"

    ''' <summary>
    ''' Encodes control characters on every Write and WriteLine overload, so they are stored as
    ''' characters in the 9216 to 9247 range, which FilterReader maps back.
    ''' </summary>
    Friend Class FilterWriter
        Inherits StreamWriter
        Public Sub New(ByVal stream As Stream, ByVal encoding As System.Text.Encoding)
            MyBase.New(stream, encoding)
        End Sub

        ''' <summary>
        ''' Tab (9), line feed (10), carriage return (13) and every character from 32 up are written
        ''' as they are; only the other codes from 0 to 31 fail.
        ''' </summary>
        Friend Shared Function isValid(ByVal value As Char) As Boolean
            Select Case True
                Case 32 <= AscW(value)
                Case AscW(value) = 10
                Case AscW(value) = 13
                Case AscW(value) = 9
                Case Else
                    Return False
            End Select
            Return True
        End Function

        ''' <summary>
        ''' For example character 1 becomes 9217, and character 27 becomes 9243, which FilterReader
        ''' does not shift back.
        ''' </summary>
        Friend Shared Function fixChar(ByVal value As Char) As Char
            If Not isValid(value) Then value = ChrW(AscW(ChrW(9216)) + AscW(value))
            Return value
        End Function

        ''' <summary>
        ''' Like FilterReader.fixString, returns Nothing for Nothing and the same instance when
        ''' nothing needs encoding.
        ''' </summary>
        Friend Shared Function fixString(ByVal value As String) As String
            If value Is Nothing Then Return value
            For Each c As Char In value
                If Not isValid(c) Then
                    Dim t As Char() = value.ToCharArray()
                    For i As Integer = 0 To t.Length - 1
                        t(i) = fixChar(t(i))
                    Next
                    Return New String(t)
                End If
            Next
            Return value
        End Function

        ''' <summary>
        ''' Encodes the given range of the caller's array in place rather than in a copy.
        ''' </summary>
        Friend Shared Sub fixBlock(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer)
            For i As Integer = index To index + count - 1
                buffer(i) = fixChar(buffer(i))
            Next
        End Sub

        Public Overrides Sub Write(ByVal value As Char)
            MyBase.Write(fixChar(value))
        End Sub

        ''' <summary>
        ''' Because fixBlock works in place, the caller's buffer holds the encoded characters after
        ''' this call.
        ''' </summary>
        Public Overrides Sub Write(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer)
            fixBlock(buffer, index, count)
            MyBase.Write(buffer, index, count)
        End Sub

        Public Overrides Sub Write(ByVal value As String)
            MyBase.Write(fixString(value))
        End Sub

        Public Overrides Sub Write(ByVal value As Object)
            MyBase.Write(fixString(value.ToString()))
        End Sub

        ''' <summary>
        ''' The string is formatted first and then filtered, so control characters that come from
        ''' the arguments are encoded as well as those in the format string.
        ''' </summary>
        Public Overrides Sub Write(ByVal format As String, ByVal arg0 As Object)
            MyBase.Write(fixString(String.Format(format, arg0)))
        End Sub

        Public Overrides Sub Write(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object)
            MyBase.Write(fixString(String.Format(format, arg0, arg1)))
        End Sub

        Public Overrides Sub Write(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object)
            MyBase.Write(fixString(String.Format(format, arg0, arg1, arg2)))
        End Sub

        Public Overrides Sub Write(ByVal format As String, ByVal ParamArray arg() As Object)
            MyBase.Write(fixString(String.Format(format, arg)))
        End Sub

        Public Overrides Sub WriteLine(ByVal value As Char)
            MyBase.WriteLine(fixChar(value))
        End Sub

        ''' <summary>
        ''' Hands the whole array to the ranged overload, which does the encoding.
        ''' </summary>
        Public Overrides Sub WriteLine(ByVal buffer As Char())
            WriteLine(buffer, 0, buffer.Length)
        End Sub

        ''' <summary>
        ''' As with Write, the caller's array is changed in place before it is written.
        ''' </summary>
        Public Overrides Sub WriteLine(ByVal buffer As Char(), ByVal index As Integer, ByVal count As Integer)
            fixBlock(buffer, index, count)
            MyBase.WriteLine(buffer, index, count)
        End Sub

        Public Overrides Sub WriteLine(ByVal value As Object)
            MyBase.WriteLine(fixString(value.ToString()))
        End Sub

        Public Overrides Sub WriteLine(ByVal format As String, ByVal arg0 As Object)
            MyBase.WriteLine(fixString(String.Format(format, arg0)))
        End Sub

        Public Overrides Sub WriteLine(ByVal value As String)
            MyBase.WriteLine(fixString(value))
        End Sub

        Public Overrides Sub WriteLine(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object)
            MyBase.WriteLine(fixString(String.Format(format, arg0, arg1)))
        End Sub

        Public Overrides Sub WriteLine(ByVal format As String, ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object)
            MyBase.WriteLine(fixString(String.Format(format, arg0, arg1, arg2)))
        End Sub

        Public Overrides Sub WriteLine(ByVal format As String, ByVal ParamArray arg() As Object)
            MyBase.WriteLine(fixString(String.Format(format, arg)))
        End Sub
    End Class

#End Region

End Class
