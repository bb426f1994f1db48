Imports System.Xml.Linq

''' <summary>
''' Loads one PrinterItem per file in a folder and exposes the list for binding.
''' </summary>
Public Class Printer

    Private m_Location As String

    Private WithEvents m_PrinterItems As MXBindingList(Of PrinterItem)
    Public ReadOnly Property PrinterItems() As MXBindingList(Of PrinterItem)
        Get
            Return m_PrinterItems
        End Get
    End Property

    Public Sub New()
        m_PrinterItems = New MXBindingList(Of PrinterItem)
    End Sub


    '''<summary>
    ''' Takes a folder of Printer XML files
    ''' </summary>
    Public Sub New(ByVal Location As String)
        m_PrinterItems = New MXBindingList(Of PrinterItem)

        m_Location = Location
        ' A missing folder leaves PrinterItems empty rather than throwing.
        If IO.Directory.Exists(m_Location) Then
            Dim dir As IO.DirectoryInfo = New IO.DirectoryInfo(m_Location)

            ' Every .xml file is parsed as printer XML, so one that is not
            ' well-formed makes the constructor throw.
            For Each file As IO.FileInfo In dir.GetFiles("*.xml")
                ' Load up every XML file as a printer item
                m_PrinterItems.Add(New PrinterItem(file.FullName))
            Next

        End If
    End Sub


End Class

''' <summary>
''' Matches printers by Filename, ignoring case. Filename has no folder or extension, so
''' "A\Label.xml" and "B\LABEL.XML" are equal. GetHashCode lowercases the same way so that equal
''' printers share a hash.
''' </summary>
Friend Class PrinterComparer
    Implements IEqualityComparer(Of PrinterItem)

    ' Printers are equal if their filenames are equal.
    Public Overloads Function Equals(ByVal x As PrinterItem, ByVal y As PrinterItem) _
    As Boolean Implements IEqualityComparer(Of PrinterItem).Equals

        'Check whether the compared objects reference the same data.
        If Object.ReferenceEquals(x, y) Then Return True

        'Check whether any of the compared objects is null.
        If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
            Return False
        End If

        ' Check whether the Printers' filenames are equal.
        Return If(IsNothing(x.Filename) OrElse IsNothing(y.Filename), False, x.Filename.ToLowerInvariant = y.Filename.ToLowerInvariant)
    End Function

    ' If Equals() returns true for a pair of objects 
    ' then GetHashCode() must return the same value for these objects.
    Public Overloads Function GetHashCode(ByVal obj As PrinterItem) As Integer _
    Implements IEqualityComparer(Of PrinterItem).GetHashCode

        'Check whether the object is null.
        If Object.ReferenceEquals(obj, Nothing) Then Return 0

        'Get hash code for the filename if it is not null.
        Return If(obj.Filename Is Nothing, 0, obj.Filename.ToLowerInvariant().GetHashCode())
    End Function
End Class
