''' <summary>
''' The media table (MEDIA). Imported files are resized for the scale type by the host's
''' MediaResizingObject (MXBusiness is marked busy meanwhile), copied into the project's media folder
''' and added as media records; a file picked in a grid cell is imported the same way.
''' </summary>
Public Class FormMediaEditor
    Inherits FormTableEditor

    Private ReadOnly m_MediaLocation As String
    Private ReadOnly m_Resizer As MediaResizingObject
    Private ReadOnly m_ScaleType As String

    Public Sub New(ByVal MediaLocation As String, ByVal Resizer As MediaResizingObject, ByVal ScaleType As String)
        MyBase.New("Media Editor", True, Common.DB.GetMediaTable())
        m_MediaLocation = MediaLocation.Replace("\"c, IO.Path.DirectorySeparatorChar)
        m_Resizer = Resizer
        m_ScaleType = ScaleType
        For Each Column As MXColumn In Common.DB.GetMediaTable().Columns
            AddHandler Column.MediaSelected, AddressOf Column_MediaSelected
        Next
        AddTool("Import Media...", Sub() Array.ForEach(If(MXColumnFileName.SelectMedia(True, GalrorenCol.MediaTypeEnum.unknown), {}), Sub(f) ImportMedia(f, GalrorenCol.MediaUsageEnum.unknown)))
    End Sub

    Protected Overrides Sub OnFormClosed(e As FormClosedEventArgs)
        For Each Column As MXColumn In Common.DB.GetMediaTable().Columns
            RemoveHandler Column.MediaSelected, AddressOf Column_MediaSelected
        Next
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>Resizes the file for the scale type, copies it into the media folder and returns the copy's path.</summary>
    Private Function ResizeAndCopy(ByVal FileName As String, ByVal Usage As GalrorenCol.MediaUsageEnum) As String
        m_Resizer.SetMXBusinessState(True)
        Try
            Dim Resized As String = m_Resizer.ResizeMedia(FileName, Usage, m_ScaleType)
            IO.Directory.CreateDirectory(m_MediaLocation)
            Dim Target As String = IO.Path.Combine(m_MediaLocation, IO.Path.GetFileName(Resized))
            If Not String.Equals(IO.Path.GetFullPath(Resized), IO.Path.GetFullPath(Target), StringComparison.OrdinalIgnoreCase) Then IO.File.Copy(Resized, Target, True)
            Return Target
        Finally
            m_Resizer.SetMXBusinessState(False)
        End Try
    End Function

    ''' <summary>Adds the file as a new media record (file name, extension, usage and type).</summary>
    Public Function ImportMedia(ByVal FileName As String, ByVal Usage As GalrorenCol.MediaUsageEnum) As DataRow
        Dim Media As MXTable = Common.DB.GetMediaTable()
        Dim Target As String = ResizeAndCopy(FileName, Usage)
        Dim Values As New Dictionary(Of String, Object) From {{GalrorenCol.STR_MSFNAME_SHORTNAME, Target}}
        If Media.GetColumn(GalrorenCol.STR_MFE_SHORTNAME) IsNot Nothing Then Values(GalrorenCol.STR_MFE_SHORTNAME) = IO.Path.GetExtension(Target).TrimStart("."c)
        If Media.GetColumn("MEU1") IsNot Nothing AndAlso Usage <> GalrorenCol.MediaUsageEnum.unknown Then Values("MEU1") = CInt(Usage)
        Dim Row As DataRow = GetEditor(Media).AddRecord(Values)
        If Media.Columns.Contains("Type") Then Media.SetRowMediaType(Row)
        Return Row
    End Function

    ''' <summary>A file picked in a cell: the cell takes the resized copy in the media folder instead.</summary>
    Private Sub Column_MediaSelected(ByVal FileName As String, ByVal ToggleCursor As Boolean, ByVal Usage As GalrorenCol.MediaUsageEnum, ByVal PlayListID As Integer)
        Dim Editor As TableEditor = CurrentEditor
        Dim Row As DataRow = Editor.FocusedRow
        Dim Column = Editor.View.FocusedColumn
        If Row Is Nothing OrElse Column Is Nothing Then Exit Sub
        Editor.View.HideEditor()
        Row(Column.FieldName) = ResizeAndCopy(FileName, Usage)
    End Sub

End Class
