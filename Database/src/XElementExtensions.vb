Imports System.Runtime.CompilerServices

Public Module XElementExtensions

    ''' <summary>
    ''' The value of the named attribute, or Nothing when the element has no such attribute.
    ''' </summary>
    <Extension()>
    Public Function AttributeValue(Element As XElement, Name As XName) As String
        Dim Attr As XAttribute = Element.Attribute(Name)
        If Attr Is Nothing Then Return Nothing
        Return Attr.Value
    End Function

End Module
