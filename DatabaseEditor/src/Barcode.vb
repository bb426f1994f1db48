Imports System.Text
Imports System.Text.RegularExpressions

''' <summary>
''' A barcode format definition (the BFD column of the barcode table): fixed digits and "%%...%%"
''' field blocks such as "%%+.'PLU_EAN'!X'2','4'!FB!AR,'4','0'!ED!T'4'%%" (a field, its alignment,
''' width and fill, and its length) or "%%+!CHK%%" (a check digit). It is parsed into its parts,
''' written back in normal form, and formats a product's article number into the barcode.
''' </summary>
Public Class Barcode

    Public Enum BarcodeTypeEnum
        XMlike
        IMlike
    End Enum

    Private Const CODE_MARK As String = "%%"
    Private Shared ReadOnly m_FieldName As New Regex("\.'(?<name>[^']*)'")
    Private Shared ReadOnly m_Align As New Regex("!A(?<side>[LR]),'(?<width>\d+)','(?<fill>[^']*)'")
    Private Shared ReadOnly m_Length As New Regex("!T'(?<length>\d+)'")

    Private ReadOnly m_Parts As New List(Of String)

    Public ReadOnly Property BarcodeType As BarcodeTypeEnum

    Public Sub New(ByVal Format As String, ByVal BarcodeType As BarcodeTypeEnum, ByRef Database As MXDatabase)
        Me.BarcodeType = BarcodeType
        Dim Position As Integer = 0
        While Position < Format.Length
            If Format.Substring(Position).StartsWith(CODE_MARK, StringComparison.Ordinal) Then
                Dim Closing As Integer = Format.IndexOf(CODE_MARK, Position + CODE_MARK.Length, StringComparison.Ordinal)
                If Closing < 0 Then Throw New FormatException(String.Format("The field block at position {0} of barcode format '{1}' is not closed.", Position, Format))
                m_Parts.Add(Format.Substring(Position, Closing + CODE_MARK.Length - Position))
                Position = Closing + CODE_MARK.Length
            Else
                Dim NextBlock As Integer = Format.IndexOf(CODE_MARK, Position, StringComparison.Ordinal)
                If NextBlock < 0 Then NextBlock = Format.Length
                m_Parts.Add(Format.Substring(Position, NextBlock - Position))
                Position = NextBlock
            End If
        End While
    End Sub

    Public Overrides Function ToString() As String
        Return String.Concat(m_Parts)
    End Function

    ''' <summary>
    ''' The barcode of an article: fixed digits as they stand, the article-number field (a field
    ''' whose name ends in EAN) filled with the article number, other fields (price, weight...)
    ''' with their fill, each to its width, and a check digit over the digits before it.
    ''' </summary>
    Public Function FormatArticleNumberToBarcode(ByVal ArticleNumber As String) As String
        Dim Result As New StringBuilder
        For Each Part As String In m_Parts
            If Not Part.StartsWith(CODE_MARK, StringComparison.Ordinal) Then
                Result.Append(Part)
            ElseIf Part.Contains("!CHK") Then
                Result.Append(CheckDigit(Result.ToString()))
            Else
                Dim Name As String = m_FieldName.Match(Part).Groups("name").Value
                Dim Value As String = If(Name.EndsWith("EAN", StringComparison.OrdinalIgnoreCase), ArticleNumber, "")
                Dim Align As Match = m_Align.Match(Part)
                If Align.Success Then
                    Dim Width As Integer = CInt(Align.Groups("width").Value)
                    Dim Fill As Char = If(Align.Groups("fill").Value = "", "0"c, Align.Groups("fill").Value(0))
                    Value = If(Align.Groups("side").Value = "R", Value.PadLeft(Width, Fill), Value.PadRight(Width, Fill))
                End If
                Dim Length As Match = m_Length.Match(Part)
                If Length.Success AndAlso Value.Length > CInt(Length.Groups("length").Value) Then Value = Value.Substring(Value.Length - CInt(Length.Groups("length").Value))
                Result.Append(Value)
            End If
        Next
        Return Result.ToString()
    End Function

    ''' <summary>The EAN/UPC check digit: weights 3 and 1 from the rightmost digit.</summary>
    Private Shared Function CheckDigit(ByVal Digits As String) As Integer
        Dim Sum As Integer = 0
        Dim Weight As Integer = 3
        For i As Integer = Digits.Length - 1 To 0 Step -1
            If Char.IsDigit(Digits(i)) Then
                Sum += (AscW(Digits(i)) - AscW("0"c)) * Weight
                Weight = 4 - Weight
            End If
        Next
        Return (10 - Sum Mod 10) Mod 10
    End Function

End Class
