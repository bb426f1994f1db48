' Manages the media referenced by label designs, keyboard designs and media-table rows, and keeps
' PLU-in-band rows matched to PLU and band rows. GetMediaIDsAssignedToData reads the design files
' of a label or keyboard table and collects their media IDs. SetMediaUsageForUsedMedia, run on the
' media table, takes those ID lists and checks each media row's usage against its child rows and
' the designs. Where a usage does not match, it makes a copy of the media record and returns
' old-to-new IDs keyed by ID and use, the same OldMedia keys GetMediaIDsAssignedToData accepts to
' rewrite design files. The band part relies on GetColumnLongNames having filled the band, DID and
' PLU long-name fields before any PLU-in-band lookup.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Linq
Imports Database.XmlToDatabaseMapping
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Columns
Imports Localisation
Imports GalleNix

Partial Public Class MXTable
   Inherits DataTable
   Implements INotifyPropertyChanged

#Region "Manage ID's of media used on labels and Keyboard designs"

   ''' <summary>
   ''' Collects the distinct media IDs used by the design files behind this table's rows, keeping
   ''' first-seen order. When newNames is given, it also replaces every ID whose (ID, use) key is in
   ''' the dictionary and saves only the files that changed. For example, if two label designs both
   ''' use ID "A", "A" is returned once, yet both files are rewritten when newNames holds (A,
   ''' OnLabel). Missing files are skipped, a failing file is logged and the next row is tried, and
   ''' any other table falls to the outer Catch, returning an empty list.
   ''' </summary>
   Friend Function GetMediaIDsAssignedToData(Optional newNames As Dictionary(Of OldMedia, String) = Nothing) As List(Of String)
      Dim result As New List(Of String)
      Try
         Dim designDatabase As MXDatabase
         Dim designFileName As String

         Select Case Me.ShortName
            Case STR_LABEL_FORMAT_SHORTNAME

               m_Logger.Debug("Getting media id's for label designs")

               designDatabase = CType(Me.DataSet, MXDatabase)

               For Each designrow As DataRow In Rows
                  ' Rows that are deleted or have no design file name are skipped, since their
                  ' field values cannot be read or combined into a path.
                  If designrow.RowState = DataRowState.Deleted OrElse IsDBNull(designrow(GetColumnLongName("CLOBFILE"))) Then Continue For
                  designFileName = Path.Combine(designDatabase.LabelDesignLocation, CStr(designrow(GetColumnLongName("CLOBFILE"))))
                  Try
                     If File.Exists(designFileName) Then


                        m_Logger.Trace("Getting media id's from " & designFileName)

                        Dim xmlDesign As XDocument = XDocument.Load(designFileName)

                        Dim fieldsElements As IEnumerable(Of XElement) = xmlDesign.Elements("SCALE_LABEL").Elements("FIELDS").Elements("FIELD")
                        Dim newNameAdded As Boolean = False

                        For Each fieldElem As XElement In fieldsElements

                           'if this is an image field
                           If fieldElem.@field_type = "53" Then
                              ' Only the first DSR child's value is read; both value and table_ref
                              ' are later set to the new name so the two stay the same.
                              Dim nextid As String = fieldElem.Elements("DSR").@value

                              If nextid <> "" Then

                                 If Not result.Contains(nextid) Then
                                    m_Logger.Debug("Design is using ID " & nextid)
                                    result.Add(nextid)
                                 End If

                                 ' A label ID is renamed only under its OnLabel key, so a keyboard
                                 ' rename of the same old ID does not touch label files.
                                 If newNames IsNot Nothing Then
                                    Dim omd As OldMedia
                                    omd.oldId = nextid
                                    omd.oldUse = OldMediaUse.OnLabel
                                    If newNames.ContainsKey(omd) Then
                                       Dim newName As String = newNames(omd)

                                       fieldElem.Elements("DSR").@value = newName
                                       fieldElem.Elements("DSR").@table_ref = newName
                                       newNameAdded = True
                                    End If
                                 End If
                              End If
                           End If
                        Next

                        ' Saving only when something was renamed leaves unchanged design files
                        ' untouched on disk.
                        If newNameAdded Then
                           xmlDesign.Save(designFileName)
                           m_Logger.InfoFormat("updating label design file '{0}' with new media ids.", designFileName)
                        End If
                     End If
                  Catch ex As Exception
                     m_Logger.Error("Error occurred when getting media ids for label design " & designFileName)
                     m_Logger.Error(ex)
                  End Try
               Next
            Case STR_KEYBOARD_SHORTNAME

               m_Logger.Debug("Getting media id's for keyboard designs")

               designDatabase = CType(Me.DataSet, MXDatabase)

               For Each designrow As DataRow In Rows
                  If designrow.RowState = DataRowState.Deleted OrElse IsDBNull(designrow(GetColumnLongName("CLOB"))) Then Continue For
                  designFileName = Path.Combine(designDatabase.KeyboardDesignLocation, CStr(designrow(GetColumnLongName("CLOB"))))
                  Try

                     If File.Exists(designFileName) Then

                        m_Logger.Trace("Getting media id's from " & designFileName)

                        Dim xmlDesign As XDocument = XDocument.Load(designFileName)

                        Dim buttonElements As IEnumerable(Of XElement) = xmlDesign.Elements("menu").Elements("keyboard").Elements("keys").Elements("key")
                        Dim newNameAdded As Boolean = False

                        For Each buttonElem As XElement In buttonElements
                           ' Only the first media_id property of a key is used; the Exit For after
                           ' it stops the scan, and an empty value ends the key without adding
                           ' anything.
                           For Each propElem As XElement In buttonElem.Elements("property")
                              If propElem.@name = "media_id" Then
                                 Dim nextid As String = propElem.Value
                                 If nextid = "" Then
                                    Exit For
                                 End If

                                 If Not result.Contains(nextid) Then
                                    m_Logger.Debug("Design is using ID " & nextid)
                                    result.Add(nextid)
                                 End If

                                 If newNames IsNot Nothing Then
                                    Dim omd As OldMedia
                                    omd.oldId = nextid
                                    omd.oldUse = OldMediaUse.OnKeyboard
                                    If newNames.ContainsKey(omd) Then
                                       Dim newName As String = newNames(omd)

                                       propElem.Value = newName
                                       newNameAdded = True
                                    End If
                                 End If

                                 Exit For
                              End If
                           Next
                        Next

                        If newNameAdded Then
                           xmlDesign.Save(designFileName)
                           m_Logger.InfoFormat("updating keyboard design file '{0}' with new media ids.", designFileName)
                        End If
                     End If
                  Catch ex As Exception
                     m_Logger.Error("Error occurred when getting media ids for label design " & designFileName)
                     m_Logger.Error(ex)
                  End Try
               Next

            Case Else
               ' Thrown inside the outer Try, so it is only logged and the caller gets the empty
               ' result.
               Throw New ApplicationException("unhandled case: " & Me.ShortName)
         End Select
      Catch ex As Exception
         m_Logger.Error(ex)
      End Try
      Return result
   End Function

#End Region

#Region "Assure correct media height/width over used media"

   ''' <summary>
   ''' Set media usage for all media used on labels and or keyboards
   ''' </summary>
   ''' <param name="MediaAssignedToLabels">when specified, set usage for all media with these names to label logo.</param>
   ''' <param name="MediaAssignedToKeyboards">when specified, set usage for all media with these names to button media.</param>
   ''' <returns>the new names of the invalid media.</returns>
   Friend Function SetMediaUsageForUsedMedia(MediaAssignedToLabels As List(Of String), MediaAssignedToKeyboards As List(Of String)) As Dictionary(Of OldMedia, String)
      'When we receive media from a scale, the height and width is not reliable.
      '
      'We also need to set the correct media usage on all media, since the scale sends us no useful information.
      'We need to set:
      ' - icon media to usage button picture.
      ' - logo media to usage label logo
      ' - media with unknown usage to training media.
      '
      'When a media has an incorrect usage, set the correct usage and create a new media record with same 
      'data but incorrect usage. Change usage on all media children to this new media ID.

      Dim result As New Dictionary(Of OldMedia, String)
      ' Per-media failures are caught inside the loop, so one bad row is logged and the rest are
      ' still processed; a non-media table returns an empty dictionary.
      Try

         If Me.ShortName = STR_MEDIA_SHORTNAME Then

            Dim idColumnLongName As String

            Dim previewUseCol As MXColumn = Me.Columns.Cast(Of MXColumn).Where(Function(col) col.ShortName = "MEU1").Select(Function(col) col).FirstOrDefault
            ' Without the usage column Nothing is returned rather than an empty dictionary, so
            ' callers must handle both.
            If previewUseCol Is Nothing Then
               Return Nothing
            End If

            idColumnLongName = Me.GetColumnLongName("MEID")

            Dim extColumnLongName As String = Me.GetColumnLongName("MFE")
            Dim previewUseColLongName As String = Me.GetColumnLongName("MEU1")

            ' The IDs are taken up front so the set of media visited is fixed before any row is
            ' changed.
            Dim mediaIDs As String() = Me.Rows.Cast(Of DataRow).Select(Function(r) CStr(r(idColumnLongName))).ToArray

            Dim mediaTypeColumn As MXColumn = Nothing, mediaTypeColumnSearched As Boolean = False

            For Each mediaID As String In mediaIDs
               Try
                  ' When IDs repeat, only the first row with that ID is checked.
                  Dim mediaRow As DataRow = Me.Rows.Cast(Of DataRow).Where(Function(r) CStr(r(idColumnLongName)) = mediaID).Select(Function(r) r).FirstOrDefault

                  Dim ext As String = mediaRow(extColumnLongName).ToString.ToLowerInvariant

                  Dim InvalidMediaUsageList As New Dictionary(Of GalrorenCol.MediaUsageEnum, List(Of InvalidMediaInfo))

                  Dim anyInvalidUsages As Boolean = False

                  'if this is a video
                  If m_Extensions.ContainsKey(ext) AndAlso m_Extensions(ext) = "Video" Then
                     'and the usage is not preview or movie, fix it.
                     If CInt(mediaRow(previewUseColLongName)) = 1 Then
                        mediaRow.BeginEdit()
                        mediaRow(previewUseColLongName) = 4
                        mediaRow.EndEdit()
                     End If

                  End If

                  'get the current value of the media usage
                  Dim currentMEU As GalrorenCol.MediaUsageEnum = CType(mediaRow(previewUseColLongName), GalrorenCol.MediaUsageEnum)

                  'should be one child relation
                  For Each medChildRel As DataRelation In Me.ChildRelations
                     'So there is only 1 table expected child table
                     Dim childRecs As DataRow() = mediaRow.GetChildRows(medChildRel)
                     For Each childRec As DataRow In childRecs
                        ' Any child row counts as a use, even one whose usage already matches;
                        ' this keeps the media out of the extension-based branch further down.
                        anyInvalidUsages = True

                        For Each medChildCol As MXColumn In medChildRel.ChildColumns
                           Dim InvalidChild As New InvalidMediaInfo
                           InvalidChild.column = medChildCol
                           InvalidChild.row = childRec
                           InvalidChild.oldUse = OldMediaUse.Other

                           'Media is used on a child row, so get assign correct media usage type
                           Dim childTable As MXTable = DirectCast(medChildRel.ChildTable, MXTable)

                           ' Icon children take their expected usage from the link ID rather than
                           ' from the column: the button-picture link ID means ButtonPicture, and
                           ' any other ID means LabelLogo.
                           If childTable.ShortName = MXTable.STR_PLUICONS_SHORTNAME Then
                              'get icons ML, if the icon is a logo it's +4 the current icon type
                              Dim FieldOfIconsTable As String = childTable.GetColumnLongName("MLID")
                              Dim ML As Integer = CInt(childRec(FieldOfIconsTable))

                              Dim expectedUseOnMedia As GalrorenCol.MediaUsageEnum = GalrorenCol.MediaUsageEnum.unknown
                              If ML = GalrorenCol.INT_BUTTON_PICTURE_ITEM_LINK_ID Then
                                 expectedUseOnMedia = GalrorenCol.MediaUsageEnum.ButtonPicture
                              Else
                                 expectedUseOnMedia = GalrorenCol.MediaUsageEnum.LabelLogo
                              End If
                              ' The usage column is looked up once, on the first icons table met,
                              ' and then reused for all later media rows.
                              If mediaTypeColumnSearched = False Then
                                 mediaTypeColumnSearched = True
                                 mediaTypeColumn = childTable.Columns.Cast(Of MXColumn).Where(Function(x) x.ShortName = GalrorenCol.STR_MEDIA_LINK_USAGE_SHORTNAME).FirstOrDefault
                              End If

                              If mediaTypeColumn IsNot Nothing Then

                                 ' The child's own usage field is corrected even when the media's
                                 ' usage already matches, so the link row always agrees with its
                                 ' link ID.
                                 If CInt(expectedUseOnMedia) <> CInt(childRec(mediaTypeColumn)) Then
                                    Try
                                       childRec.BeginEdit()
                                       childRec(mediaTypeColumn) = CInt(expectedUseOnMedia)
                                    Catch ex As Exception
                                       m_Logger.Error(ex)
                                    Finally
                                       childRec.EndEdit()
                                    End Try
                                 End If
                              End If

                              If expectedUseOnMedia <> currentMEU Then
                                 ' Children are grouped by the usage they need, so each distinct
                                 ' usage gets one copied media record shared by all its children.
                                 AddMediaToInvalidMediaUsageList(InvalidMediaUsageList, expectedUseOnMedia, InvalidChild)
                              End If
                           Else
                              If medChildCol.MediaUsage <> currentMEU Then
                                 AddMediaToInvalidMediaUsageList(InvalidMediaUsageList, medChildCol.MediaUsage, InvalidChild)
                              End If
                           End If
                        Next
                     Next
                  Next

                  'see if media is assigned to label designs.
                  If MediaAssignedToLabels IsNot Nothing AndAlso MediaAssignedToLabels.Contains(mediaID) Then
                     anyInvalidUsages = True
                     'the media is used on labels.
                     If currentMEU <> GalrorenCol.MediaUsageEnum.LabelLogo Then
                        ' Design entries carry no column or row, so only the returned dictionary
                        ' records them, and design files must be rewritten separately.
                        Dim InvalidChild As New InvalidMediaInfo
                        InvalidChild.oldUse = OldMediaUse.OnLabel
                        AddMediaToInvalidMediaUsageList(InvalidMediaUsageList, GalrorenCol.MediaUsageEnum.LabelLogo, InvalidChild)
                     End If
                  End If

                  'see if media is assigned to keyboard designs.
                  If MediaAssignedToKeyboards IsNot Nothing AndAlso MediaAssignedToKeyboards.Contains(mediaID) Then
                     anyInvalidUsages = True
                     'the media is used on keyboards.
                     If currentMEU <> GalrorenCol.MediaUsageEnum.ButtonPicture Then
                        Dim InvalidChild As New InvalidMediaInfo
                        InvalidChild.oldUse = OldMediaUse.OnKeyboard
                        AddMediaToInvalidMediaUsageList(InvalidMediaUsageList, GalrorenCol.MediaUsageEnum.ButtonPicture, InvalidChild)
                     End If
                  End If

                  If anyInvalidUsages Then
                     If InvalidMediaUsageList.Count > 0 Then
                        ' Example: a media row with usage LabelLogo, used by one button-picture
                        ' icon and one keyboard design, gets one ButtonPicture group holding both.
                        ' One copy is made, the icon row points to the new ID, and the OnKeyboard
                        ' key maps to it.
                        For Each kvp As KeyValuePair(Of GalrorenCol.MediaUsageEnum, List(Of InvalidMediaInfo)) In InvalidMediaUsageList
                           Dim oldMIDVal As String = CStr(mediaRow(idColumnLongName))
                           Dim newMIDVal As String = CopyMediaRecordForInvalidMediaUsage(mediaRow, kvp.Key)

                           For Each child As InvalidMediaInfo In kvp.Value

                              Dim om As OldMedia
                              om.oldId = oldMIDVal
                              om.oldUse = child.oldUse
                              ' The key is old ID plus old use, so a later group with the same key
                              ' replaces the earlier new ID; the Other keys from child columns can
                              ' collide this way.
                              result(om) = newMIDVal

                              If child.column IsNot Nothing Then
                                 Dim col As MXColumn = child.column
                                 Dim dr As DataRow = child.row

                                 Try
                                    dr.BeginEdit()
                                    ' Repoints the child row's foreign-key column to the copy,
                                    ' leaving the original media row with its current usage for
                                    ' its other users.
                                    dr(col) = newMIDVal
                                 Catch ex As Exception
                                    m_Logger.Error(ex)
                                 Finally
                                    dr.EndEdit()
                                 End Try

                              End If
                           Next
                        Next
                     End If
                  Else
                     'could be that the media is unknown use.
                     Dim expectedMediaType As GalrorenCol.MediaTypeEnum = MXTable.GetMediaTypeFromFileExtension(ext)

                     'if it is training media it can also still be a movie or picture if it was used on a child
                     If ((currentMEU <> GalrorenCol.MediaUsageEnum.TrainingMedia) And ((expectedMediaType = Global.Database.GalrorenCol.MediaTypeEnum.picture) OrElse (expectedMediaType = Global.Database.GalrorenCol.MediaTypeEnum.movie))) Then
                        mediaRow.BeginEdit()
                        mediaRow(previewUseColLongName) = 4
                        mediaRow.EndEdit()
                     Else
                        'if unknown use and not sound type
                        If (((currentMEU <> GalrorenCol.MediaUsageEnum.Audio) And (expectedMediaType = Global.Database.GalrorenCol.MediaTypeEnum.sound))) Then
                           mediaRow.BeginEdit()
                           mediaRow(previewUseColLongName) = 5
                           mediaRow.EndEdit()
                        End If

                     End If
                  End If
               Catch ex As Exception
                  m_Logger.Error(ex)
               End Try
            Next

         End If
      Catch ex As Exception
         m_Logger.Error(ex)
      End Try

      Return result
   End Function

   ''' <summary>
   ''' Maps a file extension to a media type, ignoring case. One leading "*" and then one leading
   ''' "." are removed, so "*.JPG" becomes "JPG", then "jpg", and gives picture, and ".mp3" gives
   ''' sound. Any extension not in the lists, including an empty one, gives unknown.
   ''' </summary>
   Public Shared Function GetMediaTypeFromFileExtension(EXT As String) As GalrorenCol.MediaTypeEnum
      If EXT.StartsWith("*") Then
         EXT = EXT.Substring(1)
      End If
      If EXT.StartsWith(".") Then
         EXT = EXT.Substring(1)
      End If

      'depending on the extention, set usage type
      Select Case EXT.ToLowerInvariant
         Case "bmp", "jpg", "png", "gif", "jpeg", "thumb" ' silly spelling in some designs.
            Return GalrorenCol.MediaTypeEnum.picture

         Case "wmv", "avi", "flv", "mkv", "3gp", "divx", "mpg", "mpeg", "mp4", "mpg2"

            Return GalrorenCol.MediaTypeEnum.movie

         Case "wav", "mp3"
            Return GalrorenCol.MediaTypeEnum.sound

         Case Else
            Return GalrorenCol.MediaTypeEnum.unknown
      End Select

   End Function

   ''' <summary>
   ''' Adds the child to the list for the given usage, creating that list the first time the usage
   ''' is seen.
   ''' </summary>
   Private Shared Sub AddMediaToInvalidMediaUsageList(ByRef InvalidMediaUsageList As Dictionary(Of GalrorenCol.MediaUsageEnum, List(Of InvalidMediaInfo)),
                                                      ByVal MEU As GalrorenCol.MediaUsageEnum, ByVal InvalidChild As InvalidMediaInfo)
      If InvalidMediaUsageList.ContainsKey(MEU) Then
         InvalidMediaUsageList(MEU).Add(InvalidChild)
      Else
         Dim l As New List(Of InvalidMediaInfo)
         l.Add(InvalidChild)
         InvalidMediaUsageList.Add(MEU, l)
      End If
   End Sub

#End Region

#Region "Format zeroes left based on type of field"

   ''' <summary>
   ''' Returns the owning database's scale type in upper case, or an empty string when the table is
   ''' not in a DataSet.
   ''' </summary>
   Private Function getScaleType() As String
      If Me.DataSet Is Nothing Then
         Return ""
      End If

      Return CType(Me.DataSet, MXDatabase).ScaleType.ToUpperInvariant
   End Function

#End Region


#Region "when price of BAND or PLU changes, ensure BANDPLU has correct pricing"

   ''' <summary>
   ''' Fills the long-name fields used as PLU-in-band keys; a lookup that returns empty leaves the
   ''' earlier value in place.
   ''' </summary>
   Private Sub GetColumnLongNames()
      Dim result As String = GetColumnLongName("BANDID")
      If Not String.IsNullOrEmpty(result) Then
         m_BandIDLongName = result
      End If
      result = GetColumnLongName("DID")
      If Not String.IsNullOrEmpty(result) Then
         m_DIDLongName = result
      End If
      result = GetColumnLongName(MXTable.STR_PLU_SHORTNAME)
      If Not String.IsNullOrEmpty(result) Then
         m_PLULongName = result
      End If
   End Sub

   ''' <summary>
   ''' When adding a new Band or PLU record, all the PLU in Band records must be created
   ''' and when updateing a PLU record, all the PLU records are updated.
   ''' </summary>
   ''' <param name="Row"></param>
   Private Sub HandleBandPricing(ByVal Row As DataRow)
      ' The flag is cleared in Finally, so the early Returns and any exception still reset it;
      ' tables other than the three listed do nothing.
      Try
         m_processingBandPricees = True


         Select Case Me.ShortName
            Case MXTable.STR_BAND_SHORTNAME
               ' A band change only creates missing links; unlike the PLU case, no prices are
               ' cascaded.
               CreateMissingPLUInBandRows()
               Return
            Case MXTable.STR_PLU_SHORTNAME
               'this will create rows that do not exists.
               CreateMissingPLUInBandRows()
               'this will fix rows that do not have correct same pricing as the PLU table.
               CascadePLURow(Row)
            Case MXTable.STR_PLU_IN_BAND_SHORTNAME
               ' A PLU-in-band change is cascaded on its own, without creating missing rows.
               CascadePLUInBandRow(Row)
               Return
         End Select

      Finally

         m_processingBandPricees = False
      End Try
   End Sub

   ''' <summary>
   ''' Checks every non-deleted PLU against every non-deleted band, so 3 PLUs and 2 bands give 6
   ''' lookups and at most 6 new rows. Product, band and PLU-in-band tables are all taken from the
   ''' owning database, so this works from any table in it.
   ''' </summary>
   Public Sub CreateMissingPLUInBandRows()

      Dim PLUTable As MXTable = DirectCast(Me.DataSet, MXDatabase).GetProductTable()
      Dim BandTable As MXTable = DirectCast(Me.DataSet, MXDatabase).GetBandTable()

      For Each PLUR As DataRow In PLUTable.Rows
         If PLUR.RowState <> DataRowState.Deleted Then
            For Each BAR As DataRow In BandTable.Rows
               If BAR.RowState <> DataRowState.Deleted Then
                  CreateMissingPLUInBandRows(PLUR, BAR)
               End If
            Next
         End If
      Next
   End Sub

   ''' <summary>
   ''' When a BAND & PLU record are added, or the price is changed in the PLU table for a certain PLU record,
   ''' all linked records on the Band/PLU table must be changed
   ''' </summary>
   ''' <param name="PLURow">link to the PLU table</param>
   ''' <param name="BandRow">link ot the BAND table</param>
   Public Sub CreateMissingPLUInBandRows(PLURow As DataRow, BandRow As DataRow)

      Dim PLUInBandTable As MXTable = DirectCast(Me.DataSet, MXDatabase).GetPLUInBandTable()

      ' The key order (band ID, DID, PLU) must match the PLU-in-band table's primary key order,
      ' because Rows.Find matches values by position; a table with no primary key makes Find
      ' throw.
      Dim keyValues() As Object = {BandRow(m_BandIDLongName), PLURow(m_DIDLongName), PLURow(m_PLULongName)}
      Dim NewRow As DataRow = PLUInBandTable.Rows.Find(keyValues)

      'no line exists yet
      If NewRow Is Nothing Then
         ' Only the band ID and time stamp are set here; every other value, key columns included
         ' when both tables share them, comes from copying the PLU row below.
         NewRow = PLUInBandTable.NewRow
         NewRow(m_BandIDLongName) = BandRow(m_BandIDLongName)
         NewRow("_TS") = Now
         ' Prices are copied before the row is added, so the new row arrives in the table already
         ' filled.
         SetRowPricesFromRelatedRow(PLURow, NewRow)
         PLUInBandTable.Rows.Add(NewRow)
      End If
   End Sub

   ''' <summary>
   ''' Copies every column the two tables share by name, except the band ID and InternalUseOnly
   ''' columns. Every column of the source table must be an MXColumn, since the loop casts each one.
   ''' </summary>
   Private Sub SetRowPricesFromRelatedRow(SourceRow As DataRow, TargetRow As DataRow)


      'Sets all price columns of a target row, based on the prices as set in the source row
      For Each MXC As MXColumn In SourceRow.Table.Columns
         If MXC.ColumnName <> m_BandIDLongName AndAlso TargetRow.Table.Columns.Contains(MXC.ColumnName) And MXC.InternalUseOnly = False Then
            Dim SValue As Object = SourceRow(MXC.ColumnName)
            Dim TValue As Object = TargetRow(MXC.ColumnName)
            ' Values are compared as strings and written only when they differ, so unchanged
            ' columns are not set again; a null and an empty string count as equal here.
            If Convert.ToString(TValue) = Convert.ToString(SValue) = False Then
               TargetRow(MXC.ColumnName) = SValue
            End If
         End If
      Next
   End Sub

#End Region

End Class
