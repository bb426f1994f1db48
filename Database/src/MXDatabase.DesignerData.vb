' Builds XML views of this data set and keeps its change state across all tables. Private helpers
' each append one table element, made of item or field children, to a tables element that is
' passed in; they read only live records of message, nutrition, denomination, department, group
' and other tables. The media lookups find a PLU's button picture through the icon and media
' tables and record its file name in m_LastMediaFileName as a side result. The public routines
' write whole files, spread accept, count, flag and change checks over every MXTable, and refill
' the scale tables from the network scale list.
Option Strict On
Option Explicit On

Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports System.Transactions
Imports Database.Sorted
Imports Database.GalrorenUtility
Imports System.Text.RegularExpressions
Imports Database.GalrorenCol
Imports LabelsDatabase
Imports Literals
Imports Localisation
Imports System.Xml.Serialization

Partial Public Class MXDatabase : Inherits DataSet

#Region "XML Constants"

#End Region

#Region "Variables"

#End Region

#Region "Events"

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Writes one table element per message category row, named "msg_" plus the category ID, each
    ''' holding an item per live message whose ICATID-typed column equals that ID. A category with
    ''' no messages still gets an empty table element.
    ''' </summary>
    Private Sub AddMessageTable2Data(ByRef TablesElement As XElement, Table As MXTable, LiveRecords As List(Of DataRow))
        Dim MsgIcatTable As MXTable = GetMessageCategoryTable()

        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"

        ' The category link is found by the column's MessageType rather than by name, so the first
        ' column typed ICATID is used.
        Dim MsgIcatCol As MXColumn = (From Col As MXColumn In Table.Columns.Cast(Of MXColumn)() Where Col.MessageType = Messages.FieldTypes.ICATID Select Col).FirstOrDefault
        Dim MsgTextCol As String = Table.GetColumnLongName("STTID")

        ' The filter query below is deferred and runs when its results are added to MsgElement,
        ' once per category row.
        For Each MsgIcatRow As DataRow In MsgIcatTable.Rows

            Dim MsgID As String = CStr(MsgIcatRow(MsgIcatTable.Index(0)))

            ' Find all messages linked to the current MsgID
            Dim MsgLinkedToMsgIcat = From Row As DataRow In LiveRecords Where AreEqual(Row(MsgIcatCol.ColumnName), MsgID)
                                     Select Row

            Dim MsgElement As New XElement(STR_XM_TABLE)

            MsgElement.Add(New XAttribute(STR_XM_NAME, "msg_" & MsgID))

            ' Each item's id is the message's STTID value as text, not its row key.
            MsgElement.Add(From Row In MsgLinkedToMsgIcat Select New XElement(STR_XM_ITEM,
                           New XAttribute(STR_XM_ID, Row.Item(MsgTextCol).ToString)))

            TablesElement.Add(MsgElement)

        Next

    End Sub

    ''' <summary>
    ''' Writes the "nutr" table: one item per live row with non-empty ST1 text, named by that text
    ''' and identified by its STRID.
    ''' </summary>
    Private Sub AddNutritionTableData(ByRef TablesElement As XElement, Table As MXTable, LiveRecords As List(Of DataRow))
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"
        Const STT_ID As String = "STTID"
        Const STR_ID As String = "STRID"
        Const ST1Field As String = "ST1"


        Dim SttidCol As String = Table.GetColumnLongName(STT_ID)
        Dim StridCol As String = Table.GetColumnLongName(STR_ID)
        Dim st1Col As MXColumn = Table.GetColumn(ST1Field)

        ' Reassigning the parameter replaces only the local reference, because the list is passed
        ' ByVal, so the caller's list keeps every row.
        LiveRecords = (From Row In LiveRecords
                      Where Not AreEqual(Row(st1Col.ColumnName), "")
                      Select Row).ToList

        ' Both keys are converted to Integer before sorting, so the order is numeric: (STTID 1,
        ' STRID 5) comes before (STTID 2, STRID 1), and STRID 10 comes after STRID 9.
        Dim Elements = From Row As DataRow In LiveRecords
                       Let Schtt = CType(Row(SttidCol), Integer),
                           Schtr = CType(Row(StridCol), Integer),
                           Desc = Row(st1Col.ColumnName).ToString
                       Order By Schtt, Schtr


        Dim NumberElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, "nutr"),
                                         From Element In Elements
                                                 Select New XElement(STR_XM_ITEM,
                                                     New XAttribute(STR_XM_NAME, Element.Desc),
                                                     New XAttribute(STR_XM_ID, Element.Schtr.ToString)))
        TablesElement.Add(NumberElement)

    End Sub

    ''' <summary>
    ''' Writes the "dnm" table: one item per live denomination row, named by DESC, whose id joins
    ''' the denomination value and currency ID with a dot.
    ''' </summary>
    Private Sub AddDenominationTableData(ByRef TablesElement As XElement, Table As MXTable, LiveRecords As List(Of DataRow))
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"
        Dim DNM As MXColumn = Table.GetColumn("DNMID")
        Dim CYID As MXColumn = Table.GetColumn("CYID")
        Dim DescCol As MXColumn = Table.GetColumn("DESC")

        Dim elements = From Row As DataRow In LiveRecords
                       Let DenomCent = CType(Row(DNM.ColumnName), Integer),
                           CurrencyID = CType(Row(CYID.ColumnName), Integer),
                           Desc = CType(Row(DescCol.ColumnName), String)

        Dim version As Integer = CInt(m_Version.Replace(".", ""))
        Dim DenomChar As String
        If version >= 3100 Then
            DenomChar = "'"
        Else
            DenomChar = ""
        End If

        ' Example: denomination 500 with currency 2 gives the id "'500.2" from version 3100 on,
        ' and "500.2" before it.
        Dim DenominationElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, "dnm"),
                                                From element In elements
                                                Select New XElement(STR_XM_ITEM,
                                                                    New XAttribute(STR_XM_NAME, element.Desc),
                                                                    New XAttribute(STR_XM_ID, DenomChar & element.DenomCent & "." & element.CurrencyID)))

        TablesElement.Add(DenominationElement)

    End Sub

    ''' <summary>
    ''' Writes the "bestseller-department" table: a fixed first item with id 0 for all departments,
    ''' then one item per live department with its DID and description.
    ''' </summary>
    Private Sub AddBestSellersDeptDefinitions(ByRef TablesElement As XElement)
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"

        Dim DeptsTable As MXTable = GetDepartmentTable()
        Dim DepIdCol As MXColumn = TryCast(DeptsTable.Columns(DeptsTable.GetColumnLongName("DID")), MXColumn)
        Dim DescCol As MXColumn = TryCast(DeptsTable.Columns(DeptsTable.GetColumnLongName("DESC")), MXColumn)

        Dim DeptsLiveRecords As List(Of DataRow) = GetLiveRecords(DeptsTable)

        ' The "All Departments" name is a literal and is not passed through Translate, unlike the
        ' rewrap names.
        Dim DepartmentElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, "bestseller-department"),
                                            New XElement(STR_XM_ITEM, New XAttribute(STR_XM_ID, "0"), New XAttribute(STR_XM_NAME, "All Departments")),
                                            From Row In DeptsLiveRecords
                                 Select New XElement(STR_XM_ITEM, New XAttribute(STR_XM_ID, Row.Item(DepIdCol.ColumnName).ToString),
                                                     New XAttribute(STR_XM_NAME, Row.Item(DescCol.ColumnName)))
                                 )

        TablesElement.Add(DepartmentElement)

    End Sub

    ''' <summary>
    ''' Writes the "bestseller-group" table in the same shape as the department list: id 0 for all
    ''' groups, then each live group's LGID and description.
    ''' </summary>
    Private Sub AddBestSellersGroupDefinitions(ByRef TablesElement As XElement)
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"

        Dim GrpsTable As MXTable = GetGroupTable()
        Dim GrpIdCol As MXColumn = TryCast(GrpsTable.Columns(GrpsTable.GetColumnLongName("LGID")), MXColumn)
        Dim DescCol As MXColumn = TryCast(GrpsTable.Columns(GrpsTable.GetColumnLongName("DESC")), MXColumn)

        Dim GrpsLiveRecords As List(Of DataRow) = GetLiveRecords(GrpsTable)

        Dim GroupElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, "bestseller-group"),
                                        New XElement(STR_XM_ITEM, New XAttribute(STR_XM_ID, "0"), New XAttribute(STR_XM_NAME, "All Groups")),
                                         From Row In GrpsLiveRecords
                                         Select New XElement(STR_XM_ITEM, New XAttribute(STR_XM_ID, Row.Item(GrpIdCol.ColumnName).ToString),
                                             New XAttribute(STR_XM_NAME, Row.Item(DescCol.ColumnName)))
                                         )

        TablesElement.Add(GroupElement)

    End Sub

    ''' <summary>
    ''' Writes one table element named by the table's lower-case TableName, with a field per live
    ''' row whose id is the row's first index column.
    ''' </summary>
    Private Sub AddTableDefinitions(TablesElement As XElement, Table As MXTable)
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_FIELD As String = "field"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ID As String = "id"

        ' When the table carries the column named like m_ColMeid, each field's text is that
        ' column's value; otherwise the fields are empty and carry only their id.
        If Table.Columns.Contains(m_ColMeid.ColumnName) Then
            TablesElement.Add(New XElement(STR_XM_TABLE,
                                           New XAttribute(STR_XM_NAME, Table.TableName.ToLowerInvariant),
                                           From Row In GetLiveRecords(Table)
                                           Select New XElement(STR_XM_FIELD,
                                                               New XAttribute(STR_XM_ID, Row(Table.Index(0)).ToString),
                                                               Row(m_ColMeid.ColumnName))))
        Else
            Dim TableElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, Table.TableName.ToLowerInvariant))

            TableElement.Add(From Row In GetLiveRecords(Table)
                             Select New XElement(STR_XM_FIELD, New XAttribute(STR_XM_ID, Row(Table.Index(0)).ToString)))
            TablesElement.Add(TableElement)
        End If

    End Sub

    ''' <summary>
    ''' Writes the fixed "rewrap" table, with ids 0, 1 and 2 for the price-and-dates message and the
    ''' two dates, whose names are localised through Translate.GetDataText.
    ''' </summary>
    Private Shared Sub AddRewrapDefinitions(ByRef TablesElement As XElement)
        Const STR_XM_TABLE As String = "table"
        Const STR_XM_NAME As String = "name"
        Const STR_XM_ITEM As String = "item"
        Const STR_XM_ID As String = "id"
        Const STR_REWRAP_MESSAGE As String = "Price and Dates"
        Const STR_DATE_1 As String = "Date 1"
        Const STR_DATE_2 As String = "Date 2"

        ' Each item gets empty string content, so LINQ to XML writes it with an explicit closing
        ' tag instead of a self-closing element.
        Dim RewrapElement As New XElement(STR_XM_TABLE, New XAttribute(STR_XM_NAME, "rewrap"),
                                          New XElement(STR_XM_ITEM, _
                                                       New XAttribute(STR_XM_ID, "0"),
                                                       New XAttribute(STR_XM_NAME, Translate.GetDataText(STR_REWRAP_MESSAGE)),
                                                       ""),
                                          New XElement(STR_XM_ITEM, _
                                                       New XAttribute(STR_XM_ID, "1"),
                                                       New XAttribute(STR_XM_NAME, Translate.GetDataText(STR_DATE_1)),
                                                       ""),
                                          New XElement(STR_XM_ITEM, _
                                                       New XAttribute(STR_XM_ID, "2"),
                                                       New XAttribute(STR_XM_NAME, Translate.GetDataText(STR_DATE_2)),
                                                       ""))
        TablesElement.Add(RewrapElement)
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Compares the extension case-insensitively and expects the leading dot, so ".PNG" matches but
    ''' "png" does not.
    ''' </summary>
    Public Shared Function IsImage(FileExtension As String) As Boolean
        Try
            Select Case FileExtension.ToLowerInvariant
                Case ".bmp", ".jpg", ".png", ".gif", ".jpeg"
                    Return True
                Case Else
                    Return False
            End Select

        Catch ex As Exception
            ' A Nothing extension throws on ToLowerInvariant and ends up here, so it counts as not
            ' an image.
            Return False

        End Try

    End Function

    ''' <summary>
    ''' Returns the media ID of the PLU's button picture, or an empty string. As a side result it
    ''' sets m_LastMediaFileName to that media's file name, or to an empty string when nothing
    ''' matches.
    ''' </summary>
    Private Function GetMediaIDForPLU(ByVal PLUICONSTable As MXTable, MEDIATable As MXTable, DID As Integer, PLU As Long) As String
        Dim _MEID As String = ""
        Dim DrSelection As List(Of DataRow)

        m_LastMediaFileName = ""
        If Not PLUICONSTable Is Nothing AndAlso PLUICONSTable.Rows.Count > 0 Then
            'For SPECTRASCALE
            If Not m_ColMeu Is Nothing Then
                ' In this scheme the usage is stored on the icon row itself, so the first icon row
                ' for the PLU key whose usage is ButtonPicture is taken.
                Dim DrPLUICON As DataRow = (From Dr In PLUICONSTable.Select Where AreEqual(Dr(PLUICONSTable.Index(0)), SetPLUID(DID, PLU)) AndAlso (CType(Dr(m_ColMeu), MediaUsageEnum) = MediaUsageEnum.ButtonPicture)).FirstOrDefault
                If Not DrPLUICON Is Nothing Then
                    _MEID = m_ColIconID.setValueToXmlFile(DrPLUICON(m_ColIconID))
                    m_LastMediaFileName = GetMediaFilename(MEDIATable, _MEID)
                End If
                'For AVC
            ElseIf Not m_ColMeuMedia Is Nothing Then
                ' In this scheme the usage is stored on the media row, so every icon row for the
                ' PLU is checked against the media table. When several are button pictures, the
                ' last one in the loop wins.
                DrSelection = (From Dr In PLUICONSTable.Select Where AreEqual(Dr(PLUICONSTable.Index(0)), SetPLUID(DID, PLU))).ToList
                If Not DrSelection Is Nothing Then
                    For Each DrPLUICON As DataRow In DrSelection
                        Dim MeId As String = m_ColIconID.setValueToXmlFile(DrPLUICON(m_ColIconID))
                        If GetMediaUsage(MEDIATable, MeId) = MediaUsageEnum.ButtonPicture Then
                            _MEID = MeId
                            m_LastMediaFileName = GetMediaFilename(MEDIATable, MeId)
                        End If
                    Next
                End If
            End If
        End If

        Return _MEID

    End Function

    ''' <summary>
    ''' Looks up the media row by its first index column and returns its m_ColBLOB value as the file
    ''' name. The result is empty when the table is Nothing or empty, when neither usage column is
    ''' set, or when no row matches.
    ''' </summary>
    Private Function GetMediaFilename(ByVal MEDIATable As MXTable, ByVal MEID As String) As String
        Dim _FileName As String = ""

        If Not MEDIATable Is Nothing AndAlso MEDIATable.Rows.Count > 0 AndAlso (Not m_ColMeu Is Nothing Or Not m_ColMeuMedia Is Nothing) Then
            Dim DrMedia As DataRow = (From Dr In MEDIATable.Select Where AreEqual(Dr(MEDIATable.Index(0)), MEID)).FirstOrDefault
            If Not DrMedia Is Nothing Then
                _FileName = CType(DrMedia(m_ColBLOB), String)
            End If
        End If

        Return _FileName
    End Function

    ''' <summary>
    ''' When the table is Nothing or empty, or no media row matches, the function ends without a
    ''' Return and yields the enum's default value.
    ''' </summary>
    Private Function GetMediaUsage(ByVal MEDIATable As MXTable, ByVal MEID As String) As MediaUsageEnum
        If Not MEDIATable Is Nothing AndAlso MEDIATable.Rows.Count > 0 Then
            Dim DrMedia As DataRow = (From Dr In MEDIATable.Select Where AreEqual(Dr(MEDIATable.Index(0)), MEID)).FirstOrDefault
            If Not DrMedia Is Nothing Then
                Return CType(DrMedia(m_ColMeuMedia), MediaUsageEnum)
            End If
        End If

    End Function

    ''' <summary>
    ''' Finds the table by short name and the row by one or two index values, then picks a text to
    ''' show. Any other index count leaves the filter empty. The chosen value is stripped of markup
    ''' by RemoveXMLABML with CRLF line feeds, and errors are logged and rethrown.
    ''' </summary>
    Public Function GetTableDataRecordValue(ByVal TableShortName As String, ByVal Reference1 As String, ByVal Reference2 As String) As String
        Dim _XMLString As String = ""

        Try
            Dim SourceTable As MXTable = (From Table As MXTable In Tables.Cast(Of MXTable)() Where Table.ShortName = TableShortName Select Table).FirstOrDefault()
            If Not IsNothing(SourceTable) Then
                Dim WhereCondition As String = ""
                If SourceTable.Index.Count = 1 Then
                    ' Both references are quoted as strings inside the filter, so numeric keys are
                    ' compared by the DataTable expression rules for a string literal.
                    WhereCondition = String.Format("[{0}] = '{1}'", SourceTable.Index(0), Reference1)
                ElseIf SourceTable.Index.Count = 2 Then
                    WhereCondition = String.Format("[{0}] = '{1}' AND [{2}] = '{3}'", SourceTable.Index(0), Reference1, SourceTable.Index(1), Reference2)
                End If
                Dim Dr As DataRow = SourceTable.Select(WhereCondition).FirstOrDefault

                If Not IsNothing(Dr) Then
                    ' For PLU rows the label text (DBT) is preferred, then the display text (DYT),
                    ' then the first pick-list text (GPTA1), each formatted by its own column.
                    If SourceTable.ShortName = "PLU" Then
                        Const DISPLAYTEXTCOL As String = "DYT"
                        Const PICKLISTCOL As String = "GPTA1"
                        Const LABELTEXTCOL As String = "DBT"

                        Dim DYTCOL As MXColumn = SourceTable.GetColumn(DISPLAYTEXTCOL)
                        Dim PICKLCol As MXColumn = SourceTable.GetColumn(PICKLISTCOL)


                        Dim LABELCol As MXColumn = SourceTable.GetColumn(LABELTEXTCOL)
                        If Not LABELCol Is Nothing Then
                            _XMLString = LABELCol.setValueToXmlFile(Dr(LABELCol))
                        End If

                        If _XMLString = "" Then
                            'If no label-text, display-text for matching
                            If CStr(Dr(DYTCOL)) <> "" Then
                                _XMLString = DYTCOL.setValueToXmlFile(Dr(DYTCOL))
                            ElseIf CStr(Dr(PICKLCol)) <> "" Then
                                _XMLString = PICKLCol.setValueToXmlFile(Dr(PICKLCol))
                            End If
                        End If
                    Else
                        'Retrieving first non-empty column
                        Dim Col As MXColumn = (From DbCol As MXColumn In SourceTable.Columns.Cast(Of MXColumn)() Where Not AreEqual(Dr(DbCol.ColumnName), "") Select DbCol).FirstOrDefault

                        If Not Col Is Nothing Then
                            _XMLString = Col.setValueToXmlFile(Dr(Col))
                        End If
                    End If
                End If
            End If
            Return EditorManager.RemoveXMLABML(_XMLString, EditorManager.LineFeedReplacementEnum.CRLF)
        Catch ex As Exception
            m_Logger.Error(ex)
            Throw
        End Try

    End Function

    ''' <summary>
    ''' Writes SubstitutionCodes.xml beside Filename, listing a scheme built by CreateScheme for
    ''' each table that has at least one DeweyCode column, ordered by table name.
    ''' </summary>
    Private Sub GenerateDeweyList()


        Const XML_DEWEY_LIST_TAG As String = "DeweyCodeList"
        Const XML_SECTION_ITEM As String = "SECTION"
        Const XML_VALUE As String = "VALUE"
        Const XML_DESCRIPTION As String = "DESCRIPTION"
        Const XML_CODE As String = "CODE"

        Dim DeweyListElement As XElement
        Dim ns As XNamespace = XNamespace.Get("")
        Dim DeweyList As XName = ns.GetName(XML_DEWEY_LIST_TAG)
        Dim SectionIDName As XName = ns.GetName(XML_SECTION_ITEM)
        Dim SectionValueName As XName = ns.GetName(XML_VALUE)
        Dim SectionDescName As XName = ns.GetName(XML_DESCRIPTION)
        Dim IDName As XName = ns.GetName(XML_CODE)

        ' For the series scale type every such table is listed; otherwise only tables whose short
        ' name starts with STR_MESS are considered.
        If ScaleType = STR_XM_SERIES Then
            DeweyListElement =
          New XElement(DeweyList, From DBTable As MXTable In Tables.Cast(Of MXTable)
                                  Where TableContainsDeweyCodes(DBTable)
                                  Order By DBTable.TableName
                                  Select CreateScheme(SectionIDName, SectionValueName, SectionDescName, IDName, DBTable))
        Else

            DeweyListElement =
             New XElement(DeweyList, From DBTable As MXTable In Tables.Cast(Of MXTable)
                                     Where ShortnameStartWith(DBTable, STR_MESS)
                                     Order By DBTable.TableName
                                     Where TableContainsDeweyCodes(DBTable)
                                     Select CreateScheme(SectionIDName, SectionValueName, SectionDescName, IDName, DBTable))
        End If
        DeweyListElement.Save(Path.Combine(Path.GetDirectoryName(Filename), "SubstitutionCodes.xml"))
    End Sub

    ''' <summary>
    ''' Returns True when any column is flagged DeweyCode; otherwise it falls through to the Boolean
    ''' default, False.
    ''' </summary>
    Private Shared Function TableContainsDeweyCodes(Table As MXTable) As Boolean
        Dim DeweyCodeCols = From Col As MXColumn In Table.Columns.Cast(Of MXColumn)() Where Col.DeweyCode Select Col

        If DeweyCodeCols.Count > 0 Then
            Return True
        End If

    End Function

    ''' <summary>
    ''' Builds the icon table key by concatenating text: department 2 and PLU 45 give "2" &amp;
    ''' "1000000" &amp; "45" = "2100000045".
    ''' </summary>
    Private Shared Function SetPLUID(ByVal DID As Integer, ByVal PLU As Long) As String
        Return DID & 1000000 & PLU
    End Function

    ''' <summary>
    ''' Increments the caller's counter in place and returns the new value, so a counter at 4
    ''' becomes 5 and 5 is returned.
    ''' </summary>
    Private Shared Function IncrementID(ByRef ID As Integer) As Integer

        ID = ID + 1
        Return ID

    End Function

#End Region

#Region "Functions"

    ''' <summary>
    ''' Marks the database as changed before raising DatabaseChanged, so handlers already see the
    ''' flag set.
    ''' </summary>
    Private Sub TableChanged()
        m_IsDatabaseChanged = True
        RaiseEvent DatabaseChanged()
    End Sub

    ''' <summary>
    ''' Forwards a table's design-deleted notification unchanged as this data set's own
    ''' DesignDeleted event.
    ''' </summary>
    Private Sub DesignRecordDeleted(sender As Object, DesignDeleted As DesignDeletedEventArgs)
        RaiseEvent DesignDeleted(sender, DesignDeleted)
    End Sub

    ''' <summary>
    ''' Globals.IsLoading guards the whole pass: a call made while loading does nothing, and setting
    ''' it here keeps nested change handling quiet during the table passes and the save.
    ''' </summary>
    Public Overloads Sub AcceptChanges(Resetting As Boolean)
        If Not Globals.IsLoading Then
            Try
                Globals.IsLoading = True
                If Not Resetting Then
                    m_Logger.Debug("Accepting all changes in the database")
                Else
                    m_Logger.Debug("Resetting all changes in the database")
                End If

                For Each Table As MXTable In Tables
                    m_Logger.Debug("Processing change flags for " & Table.TableName)
                    ' Each table handles its own change flags first; Resetting only changes the
                    ' log message here and is passed on to the tables.
                    Table.AcceptChanges(Resetting)
                Next
                Save(False)
            Catch ex As Exception
                m_Logger.Error(ex)
                Throw
            Finally
                ' The base AcceptChanges and the flag reset run in Finally, so the data set's row
                ' states are committed and loading ends even when a table or the save throws.
                MyBase.AcceptChanges()
                Globals.IsLoading = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds up each table's deletion count in the implicit function variable, which starts at 0, so
    ''' a data set with no tables returns 0.
    ''' </summary>
    Public Function DeletionsCount() As Integer
        For Each Table As MXTable In Tables
            DeletionsCount += Table.DeletionsCount()
        Next
    End Function

    ''' <summary>
    ''' Passes the flag and the only-flag switch to every table, which applies them to all its rows.
    ''' </summary>
    Public Sub SetAllChangeFlags(ChangeFlag As Integer, SetChangeFlagOnly As Boolean)
        For Each Table As MXTable In Tables
            Table.SetAllRowChangeFlags(ChangeFlag, SetChangeFlagOnly)
        Next
    End Sub

    ''' <summary>
    ''' Writes the table data the keyboard and label designers read texts from (dynamic_tables.xml):
    ''' a table element per table by its lower-case short name, an item per row with its record ID
    ''' and name (its display fields, which the label designer requires) and a field per column.
    ''' The keyboard designer reads ids as whole numbers and finds a product by the department, PLU
    ''' number and group it reads from the item's attributes: a product (keyed by department and PLU
    ''' number) has these attributes and is numbered by its place in the table.
    ''' </summary>
    Public Sub GenerateTables(ByVal FileName As String)
        Dim Root As New XElement("tables")
        Dim Products As MXTable = GetProductTable()
        For Each Table As MXTable In Tables
            ' The designers key the tables by name: a short name already written (a table the
            ' capability holds and the database also adds itself) is written once.
            If Root.Elements("table").Any(Function(t) t.@name = LCase(Table.ShortName)) Then Continue For
            Dim TableElement As New XElement("table", New XAttribute("name", LCase(Table.ShortName)))
            For Each Row As DataRow In Table.Rows
                If Row.RowState = DataRowState.Deleted Then Continue For
                ' The name attribute joins the row's display-field values with single spaces, e.g.
                ' "Apple" and "Red" give "Apple Red".
                Dim Item As New XElement("item", New XAttribute("id", If(Table Is Products, CStr(Table.Rows.IndexOf(Row) + 1), Table.GetRecordID(Row))), New XAttribute("name", String.Join(" ", From c In Table.Columns.OfType(Of MXColumn)() Where c.DisplayField Select Text = Row(c).ToString())))
                If Table Is Products Then Item.Add(New XAttribute("department", Row(Table.GetColumnLongName("DID"))), New XAttribute("scale_plu_number", Row(Table.GetColumnLongName("PLU"))), New XAttribute("group", Row(Table.GetColumnLongName("LGID"))))
                For Each Column As DataColumn In Table.Columns
                    Item.Add(New XElement("field", New XAttribute("name", Column.ColumnName), Row(Column).ToString))
                Next
                TableElement.Add(Item)
            Next
            Root.Add(TableElement)
        Next
        ' Written beside the file and moved over it in one step: the keyboard designer re-reads the
        ' file on every change, and a write into the file itself is refused while such a read holds it.
        Root.Save(FileName & ".tmp")
        If File.Exists(FileName) Then File.Replace(FileName & ".tmp", FileName, Nothing) Else File.Move(FileName & ".tmp", FileName)
    End Sub

    ''' <summary>
    ''' Returns True as soon as any table reports changes for the time stamp, band and scale, and
    ''' otherwise falls through to False.
    ''' </summary>
    Public Overloads Function HasChanges(TimeStamp As DateTime, BandID As Long, NS As NetworkScale) As Boolean
        For Each Table As MXTable In Tables
            If Table.HasChanges(TimeStamp, BandID, NS) Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the machine, system and scale-settings tables from the network scale records.
    ''' IsLoadingData stays set while the rows are added.
    ''' </summary>
    Public Sub LoadDataFromSQLDatabase()
        'Not for a temporary database
        If IsTemp Then Return

        IsLoadingData = True

        Dim MachTable As MXTable = GetTableByShortName("MACH")
        Dim SysTable As MXTable = GetTableByShortName("SYS")
        Dim SSTable As MXTable = GetTableByShortName("SS")

        If MachTable IsNot Nothing Then
            MachTable.Clear()
        End If

        If SysTable IsNot Nothing Then
            SysTable.Clear()
        End If

        If SSTable IsNot Nothing Then
            SSTable.Clear()
        End If

        ' The four False arguments are passed to GetNetworkScales unchanged; their meaning is
        ' defined by that function.
        Dim NetworkScales As List(Of NetworkScale) = SQLCEDatabaseFunctions.GetNetworkScales(False, False, False, False)

        For Each Scale As NetworkScale In NetworkScales
            If Scale.MachineRecord IsNot Nothing Then
                AddScaleData(MachTable, Scale.MachineRecord.GetDataRow(MachTable), Scale)
            End If
            ' Not and And are non-short-circuit operators here, so both conditions are always
            ' evaluated.
            If (Not Scale.ScaleUsage = NetworkScale.ScaleUsageEnum.Client) And (Not Scale.NetworkParameters Is Nothing) Then
                'All scales but the clients
                AddScaleData(SysTable, Scale.NetworkParameters.GetDataRow(SysTable), Scale)
            End If
            If (Not SSTable Is Nothing) And (Not Scale.ScaleSettingsRecord Is Nothing) Then
                AddScaleData(SSTable, Scale.ScaleSettingsRecord.GetDataRow(SSTable), Scale)
            End If
        Next

        ' Default records and the LPC and PLUDATES scale records are added only after every
        ' scale's own rows are loaded.
        AddDefaultData("MACHDEFAULTS")
        AddDefaultData("SYSDEFAULTS")
        AddDefaultData("SSDEFAULTS")

        'Special scale records
        AddScaleSpecificData("LPC")
        AddScaleSpecificData("PLUDATES")

        IsLoadingData = False
    End Sub

#End Region

End Class
