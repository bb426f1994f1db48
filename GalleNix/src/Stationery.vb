' Reads the STATIONERY elements under the LABELS root of one XML file into a bindable list of
' StationeryItem, and writes the list back to that same file. The filename constructor loads only
' when the file exists and otherwise starts with an empty list. Save rebuilds the whole document
' from each item's ToXElement.
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq

Public Class Stationery
    Private m_Filename As String

    Private WithEvents m_StationeryItems As MXBindingList(Of StationeryItem)

    ''' <summary>
    ''' Sets no filename; only the other constructor gives Save a target file.
    ''' </summary>
    Public Sub New()
        m_StationeryItems = New MXBindingList(Of StationeryItem)
    End Sub

    Public Sub New(ByVal Filename As String)
        m_StationeryItems = New MXBindingList(Of StationeryItem)
        ' The name is kept even when the file is missing, so a later Save creates the file there.
        m_Filename = Filename
        If IO.File.Exists(Filename) Then
            Dim xmlDoc As XDocument = XDocument.Load(Filename)
            ' Declare name local variables and initialise them with XML namespace
            Dim ns As XNamespace = XNamespace.Get("")
            Dim name_LABELS As XName = ns.GetName("LABELS")
            Dim name_STATIONERY As XName = ns.GetName("STATIONERY")
            ' Read the XML file for stationery
            For Each element As XElement In xmlDoc.Elements(name_LABELS).Elements(name_STATIONERY)
                m_StationeryItems.Add(New StationeryItem(element))
            Next
        End If
    End Sub

    Public Sub Save()

        Try
            ' The XML literal declares the xsi prefix and the schema location, and embeds one
            ' child per item in list order.
            Dim xmlData = <LABELS xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance" xsi:noNamespaceSchemaLocation="Stationery.xsd">
                              <%= m_StationeryItems.Select(Function(item) item.ToXElement) %>
                          </LABELS>
            xmlData.Save(m_Filename)
        Catch ex As System.Exception
            Throw
        End Try
    End Sub

    Public ReadOnly Property StationeryItems() As MXBindingList(Of StationeryItem)
        Get
            Return m_StationeryItems
        End Get
    End Property
End Class
