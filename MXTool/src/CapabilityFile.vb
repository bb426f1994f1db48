Imports Database

''' <summary>
''' Wraps one capability file on disk. Constructing with a filename and type reads the thumbnail
''' straight away.
''' </summary>
Public Class CapabilityFile
    Implements ICapabilityFile

    Private ReadOnly m_Type As ICapabilityFile.CapabilityType
    Public Property Filename As String Implements Database.ICapabilityFile.Filename
    Public Property Thumbnail As Drawing.Bitmap Implements Database.ICapabilityFile.Thumbnail
    Public ReadOnly Property Type As ICapabilityFile.CapabilityType Implements Database.ICapabilityFile.Type
        Get
            Return m_Type
        End Get
    End Property

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Loading happens here, so a missing or malformed file throws from the constructor. The
    ''' Catch in GetThumbnail only rethrows.
    ''' </summary>
    Public Sub New(ByVal Filename As String, ByVal Type As Database.ICapabilityFile.CapabilityType)
        Me.Filename = Filename
        m_Type = Type

        GetThumbnail()
    End Sub

    Public Sub Delete() Implements Database.ICapabilityFile.Delete
        IO.File.Delete(Filename)
    End Sub

    ''' <summary>
    ''' Only Pin and Screen files are read for a thumbnail. Pin uses lowercase
    ''' "scale"/"thumbnail" child elements, Screen the uppercase "SCALE"/"THUMBNAIL" ones.
    ''' Certificate and Firmware are skipped.
    ''' </summary>
    Private Sub GetThumbnail()
        'The logic in here is pretty bad.
        'Really all scales and pins take the same action and only screens follow a different path
        '
        'So I only need to change the element and attribute names for when the file is a screen that I'm loading

        Dim n As System.Xml.Linq.XNamespace = ""
        Dim ScaleElementName As System.Xml.Linq.XName = n.GetName("scale")
        Dim ThumbnailAttributeName As System.Xml.Linq.XName = n.GetName("thumbnail")

        Dim ScreenElementName As System.Xml.Linq.XName = n.GetName("SCALE")
        Dim ScreenAttributeName As System.Xml.Linq.XName = n.GetName("THUMBNAIL")

        Try

            Dim CapabilityDocument As XDocument = XDocument.Load(Filename)
            'Scale Type = 0
            'Screen Type = 1
            'Pin Type = 2

            Dim ThumbnailAttributeValue As String = ""

            Select Case Type
                Case Database.ICapabilityFile.CapabilityType.Certificate, Database.ICapabilityFile.CapabilityType.Firmware
                'No need to load the image, do nothing
                Case Database.ICapabilityFile.CapabilityType.Pin
                    ' When no matching element exists, the VB XML Value extension returns
                    ' Nothing. Nothing compares equal to "" below, so Thumbnail stays unset
                    ' and no error is raised.
                    ThumbnailAttributeValue = CapabilityDocument.Elements(ScaleElementName).Elements(ThumbnailAttributeName).Value

                Case Database.ICapabilityFile.CapabilityType.Screen
                    'Some older projects have MXscreens pointing to MXl setup files. SO these don't have images so lets avoid an error here.
                    ThumbnailAttributeValue = CapabilityDocument.Elements(ScreenElementName).Elements(ScreenAttributeName).Value

            End Select

            If ThumbnailAttributeValue <> "" Then
                Dim Image() As Byte
                ReDim Image(ThumbnailAttributeValue.Length - 1)
                ' The text is base64. A malformed string throws FormatException, which reaches
                ' the caller.
                Image = Convert.FromBase64CharArray(ThumbnailAttributeValue, 0, ThumbnailAttributeValue.Length)

                ' GDI+ needs the stream to stay open for the whole lifetime of a bitmap
                ' created from it.
                Dim MemStream As New IO.MemoryStream(Image)

                Thumbnail = System.Drawing.Bitmap.FromStream(MemStream)
            End If

        Catch ex As Exception
            Throw
        End Try
    End Sub

End Class
