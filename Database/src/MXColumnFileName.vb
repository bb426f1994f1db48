Imports System.IO
Imports System.Text
Imports System.Windows.Forms
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports Localisation
Imports log4net

''' <summary>
''' Text column whose editors open a file picker, so a path can be chosen as well as typed.
''' </summary>
Public Class MXColumnFileName
    Inherits MXColumnStringBase

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXColumnFileName))

    Protected Friend Sub New(ByVal fieldName As String, ByVal drifaceType As MXColumn.DrifaceTypeEnum, ByVal TranslateColumnName As Boolean)
        MyBase.New(fieldName, drifaceType, TranslateColumnName)
    End Sub

    Private Sub New(ByVal source As MXColumnFileName)
        MyBase.New(source)
    End Sub

    Public Overrides Function Clone() As Object
        Return New MXColumnFileName(Me)
    End Function

    Protected Overrides Function createRepositoryItem() As RepositoryItem
        Dim repositoryItem As New RepositoryItemButtonEdit
        ' Each created item and editor gets this column instance's handlers, so a pick always
        ' updates the cell or field that raised it.
        repositoryItem.Name = "FileBrowser"
        SetUiPropertiesFile(repositoryItem)
        Return repositoryItem
    End Function

    Protected Overrides Function createEditingControl() As BaseEdit
        Dim editor As New ButtonEdit
        SetUiPropertiesFile(editor.Properties)
        Return editor
    End Function

    Private Sub SetUiPropertiesFile(ByVal repositoryItem As RepositoryItemButtonEdit)
        With repositoryItem
            .TextEditStyle = TextEditStyles.Standard ' so maxlength can be applied
            ' must set maxlength here because the default behaviour set in MXColumn sets the text but does not set the field length
            .MaxLength = m_maxLength
            ' Button click, Enter and double-click all open the same picker for the current
            ' row's media usage, with playlist ID 0.
            AddHandler .ButtonClick, AddressOf GetFilename_FileBrowser
            AddHandler .KeyDown, AddressOf EnterPressed_FileBrowser ' allow user to input the filename
            AddHandler .DoubleClick, AddressOf DoubleClicked_FileBrowser ' allow user to input the filename
        End With
    End Sub

    ''' <summary>
    ''' A FileName-type column always sends the full path as a plain field. In other tables
    ''' except MEDIA, the file is sent as a blob only when the path is non-empty and the file
    ''' exists. Otherwise the field is left out and an empty string is returned.
    ''' </summary>
    Public Overrides Function setValueToMxApi(ByVal databaseValue As Object, ByRef bIsBlob As Boolean, ByRef bAddField As Boolean) As String
        bIsBlob = False
        Dim sFieldValue As String = ""
        bAddField = False
        If m_DrifaceType = MXColumn.DrifaceTypeEnum.FileName Then
            ' use full path regardless of whether it is a blob field or not
            sFieldValue = databaseValue.ToString
            bAddField = True
        ElseIf CType(Table, MXTable).ShortName <> "MEDIA" Then
            sFieldValue = databaseValue.ToString
            If sFieldValue <> "" AndAlso File.Exists(sFieldValue) Then
                bIsBlob = True
                bAddField = True
            End If
        End If
        Return sFieldValue
    End Function

#Region "Media Picker"

    Private Sub GetFilename_FileBrowser(ByVal sender As Object, ByVal e As ButtonPressedEventArgs)
        SelectMedia(sender, getMediaUsageOfCurrentRow(sender), 0)
    End Sub

    ''' <summary>
    ''' Allow user to manually enter filename (text editor already has this. File browser does not).
    ''' Does not work if filename contains substitution. Because pressing 'Enter' removes the substitution
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub EnterPressed_FileBrowser(ByVal sender As Object, ByVal e As KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            SelectMedia(sender, getMediaUsageOfCurrentRow(sender), 0)
        End If
    End Sub

    Private Sub DoubleClicked_FileBrowser(ByVal sender As Object, ByVal e As EventArgs)
        SelectMedia(sender, getMediaUsageOfCurrentRow(sender), 0)
    End Sub

    ''' <summary>
    ''' Reads the usage from the row's "MEU1" column in the same table. Returns unknown when no
    ''' row is bound, the table has no such column or its cell is DBNull, which opens the picker
    ''' in all-types mode.
    ''' </summary>
    Private Function getMediaUsageOfCurrentRow(ByVal Editor As Control) As GalrorenCol.MediaUsageEnum
        Dim result As GalrorenCol.MediaUsageEnum = GalrorenCol.MediaUsageEnum.unknown
        Dim row As DataRow = getBoundDataRow(Editor, ShortName)
        If row IsNot Nothing Then
            Dim mediaUsageColumn As String = (From cols As Database.MXColumn In Table.Columns _
               Where cols.ShortName = "MEU1"
               Select cols.ColumnName).FirstOrDefault

            If mediaUsageColumn IsNot Nothing AndAlso mediaUsageColumn <> "" AndAlso Not IsDBNull(row(mediaUsageColumn)) Then
                result = CType(row(mediaUsageColumn), GalrorenCol.MediaUsageEnum)
            End If
        End If
        Return result
    End Function


    ''' <summary>
    ''' Returns True only when a file was chosen and the MediaSelected event was raised without
    ''' an ApplicationException. Cancelling the dialog returns False and leaves the editor
    ''' unchanged.
    ''' </summary>
    Public Function SelectMedia(ByVal Editor As Control,
                                ByVal mediaUsage As GalrorenCol.MediaUsageEnum,
                                ByVal PlayListID As Integer) As Boolean

        Dim mediaSelected As String()
        Dim mediaType As GalrorenCol.MediaTypeEnum = GalrorenCol.MediaTypeEnum.unknown
        mediaType = GalrorenCol.GetMediaTypeFromUsage(mediaUsage)
        ' Multi-select is off, so at most one file comes back and only element 0 is used.
        mediaSelected = SelectMedia(False, mediaType)

        If mediaSelected IsNot Nothing Then
            Dim baseEdit As DevExpress.XtraEditors.BaseEdit = Editor
            ' The editor value is set before the event is raised, so handlers read the new
            ' path. It stays set even if a handler throws.
            baseEdit.EditValue = mediaSelected(0)
            Try
                RaiseMediaSelectedEvent(CStr(baseEdit.EditValue), True, mediaUsage, PlayListID)
                Return True
            Catch ex As ApplicationException
                m_Logger.Debug("Exception occurred while raising MediaSelectedEvent.", ex)
                Return False
            End Try
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' SelectMedia allows a user to select one or more files to be imported into the system 
    ''' This is usually triggered when an editor is clicked on in the GUI - Such as SOU1, PIC1, MOV1 etc
    ''' There are two modes in Select Media screen and this is determined by the MediaType
    ''' If MediaType is unknown then the normal mode and specifies all extentions - Images, Documents, Movies, Sounds
    ''' otherwise specific extension for the media types is set and one type is allowed to be selected.
    ''' </summary>
    ''' <param name="MultiSelect"></param>
    ''' <param name="mediaType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SelectMedia(ByVal MultiSelect As Boolean, ByVal mediaType As GalrorenCol.MediaTypeEnum) As String()
        Dim sbFilterBuilder As New StringBuilder
        ' Each filter entry is a "label|patterns" pair joined by "|". In unknown mode the
        ' combined entry comes first, so it is the filter shown when the dialog opens.
        If mediaType = GalrorenCol.MediaTypeEnum.unknown Then
            sbFilterBuilder.Append(Translate.GetScreenText("All Media Types") + "|*.bmp;*.jpg;*.png;*.gif;*.wmv;*.avi;*.flv;*.mkv;*.3gp;*.divx;*.mpg;*.mpeg;*.mp4;*.mpg2;*.wav;*.mp3;*.pdf")
        End If
        If mediaType = GalrorenCol.MediaTypeEnum.picture Or mediaType = GalrorenCol.MediaTypeEnum.unknown Then
            ' The separator is added only after an earlier entry, so the string never starts
            ' with "|".
            If sbFilterBuilder.Length > 0 Then sbFilterBuilder.Append("|")
            sbFilterBuilder.Append(String.Format("{0}|*.bmp;*.jpg;*.png;*.gif", Translate.GetScreenText("Images")))
        End If
        If mediaType = GalrorenCol.MediaTypeEnum.sound Or mediaType = GalrorenCol.MediaTypeEnum.unknown Then
            If sbFilterBuilder.Length > 0 Then sbFilterBuilder.Append("|")
            sbFilterBuilder.Append(String.Format("{0}|*.wav;*.mp3", Translate.GetScreenText("Sounds")))
        End If
        If mediaType = GalrorenCol.MediaTypeEnum.movie Or mediaType = GalrorenCol.MediaTypeEnum.unknown Then
            If sbFilterBuilder.Length > 0 Then sbFilterBuilder.Append("|")
            sbFilterBuilder.Append(String.Format("{0}|*.wmv;*.avi;*.flv;*.mkv;*.3gp;*.divx;*.mpg;*.mpeg;*.mp4;*.mpg2", Translate.GetScreenText("Videos")))
        End If
        If mediaType = GalrorenCol.MediaTypeEnum.document Or mediaType = GalrorenCol.MediaTypeEnum.unknown Then
            If sbFilterBuilder.Length > 0 Then sbFilterBuilder.Append("|")
            sbFilterBuilder.Append(String.Format("{0}|*.pdf", Translate.GetScreenText("Documents")))
        End If
        ' This leading separator needs an entry above. The unknown, picture, sound, movie and
        ' document types each add one.
        sbFilterBuilder.Append(String.Format("|{0}|*.*", Translate.GetScreenText("All files")))

        Using fdlg As New OpenFileDialog
            fdlg.Filter = sbFilterBuilder.ToString
            fdlg.Title = Translate.GetScreenText("Select File")
            fdlg.Multiselect = MultiSelect
            fdlg.FileName = ""
            If fdlg.ShowDialog = DialogResult.OK Then
                SelectMedia = fdlg.FileNames
            Else
                SelectMedia = Nothing
            End If
        End Using
    End Function

#End Region


End Class
