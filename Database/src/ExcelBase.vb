' Exports the tables of a DataSet, each an MXTable, to an XML spreadsheet in the Office
' spreadsheet namespace, and reads such sheets back into a table. Export builds a list of summary
' links and an ordered list of tables, then writeSpreadsheet streams one document through a single
' XmlWriter: the mso-application processing instruction, the Workbook root, metadata, styles, a
' summary sheet of links, then one protected worksheet per table, and finally the closing root
' tag. Each table sheet holds a title row "translated name:short name", a header row of
' "translated column name:short name" cells, then one row per record. ImportWorksheet depends on
' that same layout to find a sheet, map its columns and turn typed cells into values for
' MXTable.AddRecordExcelFormat. Every style ID used in rows or by GetStyleForColumn has to be
' defined in GetStyles.
Imports System.Globalization
Imports System.Windows.Forms
Imports System.Drawing
Imports System.ComponentModel
Imports log4net
Imports System.Xml
Imports System.Text
Imports <xmlns="urn:schemas-microsoft-com:office:spreadsheet">
Imports <xmlns:ss="urn:schemas-microsoft-com:office:spreadsheet">
Imports <xmlns:x="urn:schemas-microsoft-com:office:excel">

''' <summary>
''' Holds only shared members; derived classes reach the export, import and Excel launch through the
''' protected entry points.
''' </summary>
Public MustInherit Class ExcelBase
    ''' <summary>
    ''' One logger shared by all calls; used for import progress, per-row failures and a failed
    ''' Excel launch.
    ''' </summary>
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(ExcelBase))

#Region "XML Stuff"
    'Builds all the meta information that defines a workbook
    'Creates everything down to but not including the Worksheet elements
    Private Shared Function getWorkbookElement() As XElement
        ' The element carries its own default namespace, so it is written in the excel namespace
        ' and not in the spreadsheet namespace that the file-level Imports make the default for
        ' the other literals.
        getWorkbookElement = <ExcelWorkbook xmlns="urn:schemas-microsoft-com:office:excel">
                                 <WindowHeight>6600</WindowHeight>
                                 <WindowWidth>12255</WindowWidth>
                                 <WindowTopX>0</WindowTopX>
                                 <WindowTopY>60</WindowTopY>
                                 <ActiveSheet>0</ActiveSheet>
                                 <ProtectStructure>False</ProtectStructure>
                                 <ProtectWindows>False</ProtectWindows>
                             </ExcelWorkbook>
    End Function

    ''' <summary>
    ''' Written right after the Workbook start tag, in the office namespace declared there under the
    ''' prefix "o".
    ''' </summary>
    Private Shared Function getDocumentPropertiesElement() As XElement
        ' The Created value is the current time in UTC, formatted with the invariant culture so
        ' the pattern does not depend on the user's locale settings.
        getDocumentPropertiesElement = <DocumentProperties xmlns="urn:schemas-microsoft-com:office:office">
                                           <Author>Example Scales Ltd</Author>
                                           <LastAuthor>Example Scales Ltd</LastAuthor>
                                           <Created><%= Now.ToUniversalTime.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture) %></Created>
                                           <Company>Example Scales Ltd</Company>
                                           <Version>12.00</Version>
                                       </DocumentProperties>
    End Function

#End Region

    ''' <summary>
    ''' Public entry for export. When SelectedTablesTranslatedNames is Nothing every table is
    ''' exported; otherwise only tables whose TableNameTranslated is in the list. Either way the
    ''' summary links and the worksheets come from the same selection, so each link can find a sheet
    ''' named by its short name.
    ''' </summary>
    Protected Shared Sub Export(ByRef Database As DataSet, ByVal OutputPath As String, g As Graphics, SelectedTablesTranslatedNames As ArrayList, WorkSheetName As String, HeaderCell1 As String, HeaderCell2 As String)
        ' Each pair is (short name, translated name): the key becomes the target sheet of the link
        ' and the value its visible text.
        Dim SummaryRows As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))

        If SelectedTablesTranslatedNames Is Nothing Then
            For Each table As MXTable In Database.Tables
                SummaryRows.Add(New KeyValuePair(Of String, String)(table.ShortName, table.TableNameTranslated))
            Next
        Else
            For Each tablename As String In SelectedTablesTranslatedNames
                ' A selected name is turned back into a short name through the database lookup,
                ' because worksheets are named by short name.
                SummaryRows.Add(New KeyValuePair(Of String, String)(MXDatabase.GetTableShortNameFromTranslatedName(Database, tablename), tablename))
            Next
        End If

        ' Worksheets are written in order of translated table name; the summary links are sorted
        ' the same way later in GetSummaryWorksheet.
        Dim tableList = (From tables As MXTable In Database.Tables
            Where (SelectedTablesTranslatedNames Is Nothing OrElse SelectedTablesTranslatedNames.Contains(tables.TableNameTranslated))
            Order By tables.TableNameTranslated).ToList

        writeSpreadsheet(OutputPath, tableList, g, WorkSheetName, HeaderCell1, HeaderCell2, SummaryRows)
    End Sub

    ''' <summary>
    ''' Owns the writer for the whole file. The element order is fixed: the opening elements leave
    ''' Workbook open, each WriteTable writes one complete Worksheet, and only then is Workbook
    ''' closed.
    ''' </summary>
    Private Shared Sub writeSpreadsheet(ByVal Filename As String, tableList As List(Of MXTable), g As Graphics, WorkSheetName As String, HeaderCell1 As String, HeaderCell2 As String, SummaryRows As List(Of KeyValuePair(Of String, String)))

        ' Default settings, so the writer uses its own defaults for encoding and indentation.
        Dim xwsettings As New XmlWriterSettings

        Using _writer As XmlWriter = XmlWriter.Create(Filename, xwsettings)
            With _writer
                .WriteStartDocument()

                'Write all mandatory elements and the Summary Worksheet
                writeOpeningElementsAndSummaryWorksheet(_writer, WorkSheetName, HeaderCell1, HeaderCell2, SummaryRows)

                'Write each table to this sheet writer
                For Each table As MXTable In tableList
                    ' Every table shares the one writer and the one Graphics used to measure
                    ' column widths.
                    WriteTable(table, _writer, g)
                Next

                'write out the workbook closing element
                .WriteEndElement()

                ' Closes anything still open and ends the document; the Using block then releases
                ' the file.
                .WriteEndDocument()
                .Close()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Leaves the Workbook element open on purpose; the caller writes the worksheets into it and
    ''' must write the matching end element.
    ''' </summary>
    Friend Shared Sub writeOpeningElementsAndSummaryWorksheet(writer As XmlWriter, WorkSheetName As String, HeaderCell1 As String, HeaderCell2 As String, SummaryRows As List(Of KeyValuePair(Of String, String)))
        With (writer)
            ' This processing instruction tells the shell to open the XML file as a spreadsheet
            ' rather than as plain XML.
            .WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
            .WriteStartElement("Workbook", "urn:schemas-microsoft-com:office:spreadsheet")

            ' The prefixes o, x, ss and html are declared once on the root so that the later
            ' elements and attributes written with those prefixes resolve without declaring them
            ' again.
            .WriteAttributeString("xmlns", "o", Nothing, "urn:schemas-microsoft-com:office:office")
            .WriteAttributeString("xmlns", "x", Nothing, "urn:schemas-microsoft-com:office:excel")
            .WriteAttributeString("xmlns", "ss", Nothing, "urn:schemas-microsoft-com:office:spreadsheet")
            .WriteAttributeString("xmlns", "html", Nothing, "http://www.w3.org/TR/REC-html40")
        End With

        'Write out metadata
        getDocumentPropertiesElement.WriteTo(writer)
        ' The metadata comes before the styles and the styles come before any worksheet, matching
        ' the layout of the spreadsheet schema.
        getWorkbookElement.WriteTo(writer)

        ' Defines every StyleID that the summary and table sheets refer to, so it has to be
        ' written before them.
        GetStyles.WriteTo(writer)

        'Write out the summary worksheet
        GetSummaryWorksheet(WorkSheetName, HeaderCell1, HeaderCell2, SummaryRows).WriteTo(writer)
    End Sub

    ''' <summary>
    ''' Writes one complete Worksheet element for the table. The same column order, index columns
    ''' first and then the rest, is used for the widths, the header row and every data row, so the
    ''' three loops must stay in step or headers and values end up under different columns.
    ''' </summary>
    Friend Shared Sub WriteTable(table As MXTable, writer As XmlWriter, g As Graphics)
        ' Index columns, those with IndexID above zero, come first in ascending IndexID; for
        ' example IDs 3, 1, 2 are written as 1, 2, 3.
        Dim sortedColumns = (From fields As MXColumn In table.Columns Where fields.IndexID > 0 Order By fields.IndexID Select fields).ToList
        ' All remaining columns that are not InternalUseOnly follow, sorted alphabetically by
        ' translated name.
        Dim unsortedColumns = (From fields As MXColumn In table.Columns Where fields.IndexID <= 0 And Not fields.InternalUseOnly Order By fields.ColumnNameTranslated Select fields).ToList

        With writer
            'Create Worksheet Element
            .WriteStartElement("Worksheet")
            ' The sheet name is the table short name, which is also the target of the summary link
            ' for this table.
            .WriteAttributeString("ss", "Name", Nothing, table.ShortName)
            .WriteAttributeString("ss", "Protected", Nothing, "1")

            .WriteStartElement("Table")
            .WriteAttributeString("ss", "ExpandedColumnCount", Nothing, "256")
            ' Declared row count is the record count plus 20; for example 100 records gives "120",
            ' more than the 102 rows actually written, a title row, a header row and the records.
            .WriteAttributeString("ss", "ExpandedRowCount", Nothing, CStr(table.Rows.Count + 20))
            .WriteAttributeString("x", "FullColumns", Nothing, "1")
            .WriteAttributeString("x", "FullRows", Nothing, "1")
            .WriteAttributeString("ss", "DefaultColumnWidth", Nothing, "54")
            .WriteAttributeString("ss", "DefaultRowHeight", Nothing, "14.25")

            ' One Calibri 11 font, matching the Default style, is created for all width
            ' measurements and disposed after the column elements are written.
            Using DefaultFont As New Font("Calibri", 11.0!)
                For Each Column In sortedColumns
                    .WriteStartElement("Column")
                    ' Each column is as wide as its translated header text measured in that font;
                    ' only the translated name is measured, not the ":short name" suffix shown in
                    ' the header cell.
                    .WriteAttributeString("ss", "Width", Nothing, CStr(GetStringLength(Column.ColumnNameTranslated, g, DefaultFont)))
                    .WriteEndElement()
                Next

                For Each Column In unsortedColumns
                    .WriteStartElement("Column")
                    .WriteAttributeString("ss", "Width", Nothing, CStr(GetStringLength(Column.ColumnNameTranslated, g, DefaultFont)))
                    .WriteEndElement()
                Next
            End Using
        End With

        'WRITE TABLE ROW ONE
        Dim _rowone As XElement = <Row ss:AutoFitHeight="0" ss:Height="24" ss:StyleID="s22">
                                      <Cell ss:MergeAcross="255">
                                          <Data ss:Type="String"><%= table.TableNameTranslated %>:<%= table.ShortName %></Data>
                                      </Cell>
                                  </Row>
        ' The title text "translated name:short name" is what ImportWorksheet matches, through its
        ' ":short name" ending, to find this sheet again. MergeAcross 255 spans the 256 columns
        ' declared above.
        _rowone.WriteTo(writer)

        ' WRITE TABLE HEADERS ROW 2
        With writer
            ' Header row: each cell holds "translated name:short name"; the import keeps only the
            ' part after the last colon as the field key.
            .WriteStartElement("Row")
            .WriteAttributeString("ss", "AutoFitHeight", Nothing, "0")
            .WriteAttributeString("ss", "StyleID", Nothing, "s23")

            For Each column In sortedColumns
                Dim parent As XElement = <Cell ss:StyleID="s25">
                                             <Data ss:Type="String"><%= column.ColumnNameTranslated %>:<%= column.ShortName %></Data>
                                         </Cell>
                ' Literal elements are written into the open Row through the same writer, so they
                ' sit between its start and end tags.
                parent.WriteTo(writer)
            Next

            For Each column In unsortedColumns
                Dim parent As XElement = <Cell ss:StyleID="s25">
                                             <Data ss:Type="String"><%= column.ColumnNameTranslated %>:<%= column.ShortName %></Data>
                                         </Cell>
                parent.WriteTo(writer)
            Next
            ' Closes the header Row.
            .WriteEndElement()

        End With

        'WRITE EACH ROW
        Dim sortedRows As List(Of DataRow) = table.GetSortedRows()

        With writer
            ' Records are written in the order returned by GetSortedRows.
            For Each row In sortedRows
                .WriteStartElement("Row")
                .WriteAttributeString("ss", "AutoFitHeight", Nothing, "0")

                For Each column In sortedColumns
                    ' One Cell per column in the same order as the header row, even when the value
                    ' is DBNull.
                    writeField(column, row, writer)
                Next

                For Each column In unsortedColumns
                    writeField(column, row, writer)
                Next

                .WriteEndElement()
            Next

            ' Closes the Table element opened at the start; WorksheetOptions must follow it inside
            ' the Worksheet.
            .WriteEndElement() 'the table element is closed
        End With

        'write options element
        GetWorksheetOptions(44).WriteTo(writer)

        'close the worksheet element
        writer.WriteEndElement()

    End Sub

    ''' <summary>
    ''' Writes one Cell with a Data child. The style comes from the column's class and the ss:Type
    ''' from the column itself, so a number-typed column gets a numeric style and type together.
    ''' </summary>
    Private Shared Sub writeField(column As MXColumn, row As DataRow, writer As XmlWriter)
        With writer
            .WriteStartElement("Cell")
            .WriteAttributeString("ss", "StyleID", Nothing, GetStyleForColumn(column))

            .WriteStartElement("Data")
            .WriteAttributeString("ss", "Type", Nothing, column.getExcelDataType)

            ' A DBNull value leaves an empty Data element that still carries its type, so the cell
            ' keeps its position in the row.
            If Not row(column) Is DBNull.Value Then
                'Cast value value to string
                .WriteValue(column.setValueToExcel(row(column), row))
            End If
            'data
            .WriteEndElement()
            'cell
            .WriteEndElement()
        End With
    End Sub

    ''' <summary>
    ''' Imports one worksheet's data into the database
    ''' </summary>
    ''' <param name="WorkSheets">A collection of all worksheets that will be searched through</param>
    ''' <param name="TableNamesTempArray">Temporary method of bypassing the issues of using all table names (especially since they are not translated) for import certain worksheets, should rather create a datasource and bind to it.</param>
    ''' <param name="SelectedEntry">Table short name that will be imported and cross-referenced with the given worksheets</param>
    Protected Shared Sub ImportWorksheet(ConversionProblems As Dictionary(Of String, List(Of String)), ByRef Database As DataSet, WorkSheets As IEnumerable(Of XElement), TableNamesTempArray As IEnumerable(Of String), SelectedEntry As String)
        ' Debug log of which table is being imported.
        m_Logger.Debug(" Importing data from excel - table:" & SelectedEntry)

        ' Problems for this table are gathered here and stored under its translated name only if
        ' at least one occurred.
        Dim ConversionProblem As List(Of String) = New List(Of String)

        Dim TableShortName As String = ""

        'This can be more efficient if I use sql and check specifically for equality instead of just 'contains'
        For Each entry In TableNamesTempArray
            ' Each entry is expected as "selected text:short name"; the first part is compared
            ' with SelectedEntry and the second taken as the short name. An entry without a colon
            ' has no second part, and matching it would throw.
            Dim parts As String() = entry.Split(CChar(":"))

            If parts(0) = SelectedEntry Then
                TableShortName = parts(1)
                Exit For
            End If
        Next

        ' Unknown selection: nothing is imported and nothing is reported.
        If TableShortName = "" Then Exit Sub

        ' Names are built in the spreadsheet namespace because the elements written by export live
        ' there; searching for the bare local names would find nothing.
        Dim ns As XNamespace = XNamespace.Get("urn:schemas-microsoft-com:office:spreadsheet")
        Dim CellName As XName = ns.GetName("Cell")
        Dim RowName As XName = ns.GetName("Row")
        Dim DataName As XName = ns.GetName("Data")

        ' A sheet is chosen when the text of the first cell in its first row ends with ":" plus
        ' the short name, the title written by WriteTable. For short name "W" a title "Weights:W"
        ' matches. A sheet with no rows or cells gives an empty string and is skipped; the first
        ' match wins.
        Dim sheet As XElement = (From wks As XElement In WorkSheets
            Where If(wks.Descendants(RowName).FirstOrDefault()?.Elements(CellName).FirstOrDefault()?.Value, "").EndsWith(":" & TableShortName)
            Select wks).FirstOrDefault

        ' No matching worksheet: the table is left unchanged and nothing is reported.
        If sheet Is Nothing Then Exit Sub

        ' The target table is the first with this exact short name.
        Dim table As MXTable = (From tables As MXTable In Database.Tables Where tables.ShortName = TableShortName Select tables).FirstOrDefault

        ' Rows are taken as descendants of the whole sheet; the first is the title, the second the
        ' headers, the rest records.
        Dim cellRows As IEnumerable(Of XElement) = From row As XElement In sheet.Descendants(RowName) Select row
        ' Fewer than three rows means there are no records to import.
        If cellRows.Count < 3 Then
            Exit Sub
        End If

        'Get the field names from the second row (each header cell holds Fieldname:shortName)
        Dim HeaderNames As IEnumerable(Of XElement) = cellRows.ElementAtOrDefault(1).Descendants(CellName).Elements(DataName)
        Dim headers As New ArrayList

        For Each header As XElement In HeaderNames
            'each header has Fieldname:shortName
            Dim parts As String() = header.Value.Split(CChar(":"))
            ' Only the text after the last colon is kept, so "Gross:Mass:GM" and "Mass:GM" both
            ' give the key "GM".
            headers.Add(parts(parts.Length - 1))
        Next

        ' Counts every row seen, title and header included, so problem messages name the first
        ' record as row 2.
        Dim rowcount As Integer = 0
        For Each row As XElement In cellRows
            ' Lets the UI process messages between rows so the form stays responsive during a long
            ' import.
            Application.DoEvents()
            'Skip first and second row (skip loop if rowcount is not greater than 1)
            If rowcount < 2 Then
                rowcount += 1
                Continue For
            End If

            Dim values As New Dictionary(Of String, Object)

            'Add historical data points
            Dim columnIndex As Integer = 0
            ' A failure while reading cells is logged and the loop stops for this row; the values
            ' read so far are still offered to the table below.
            Try
                For Each cell As XElement In row.Descendants(CellName)
                    ' A missing ss:Index attribute gives Nothing, which CInt turns into 0, so the
                    ' running position is kept. A present index is one-based and skips empty
                    ' cells; Index 5 sets the position to 4.
                    If CInt(cell.@ss:Index) <> 0 Then
                        'Minus 1 to get index
                        columnIndex = CInt(cell.@ss:Index) - 1
                    End If

                    ' A cell without a Data child is stored as its plain text.
                    Dim Data As XElement = cell.Elements(DataName).FirstOrDefault
                    If Data Is Nothing Then
                        values.Add(headers(columnIndex).ToString, cell.Value)
                    ElseIf Data.@ss:Type = "Number" Then
                        Dim number As Object = Nothing

                        ' Exponent notation is parsed as Double and other numbers as Decimal, both
                        ' with the invariant culture, so "." is always the decimal separator.
                        If Data.Value.Contains("E") Then
                            Dim dbl As Double = Double.Parse(Data.Value, NumberFormatInfo.InvariantInfo)
                            ' Rounded to six places: "1.5E-7" becomes 0.
                            dbl = Math.Round(dbl, 6)
                            number = dbl
                        Else
                            Dim dec As Decimal = Decimal.Parse(Data.Value, NumberFormatInfo.InvariantInfo)
                            ' Rounded to six places: "12.3456789" becomes 12.345679.
                            dec = Math.Round(dec, 6)
                            number = dec
                        End If

                        values.Add(headers(columnIndex).ToString, number)
                    ElseIf Data.@ss:Type = "DateTime" Then
                        ' Parsed with the invariant culture, matching the ISO-style values the
                        ' spreadsheet stores for DateTime cells.
                        Dim _date As Date = Date.Parse(Data.Value, CultureInfo.InvariantCulture)
                        values.Add(headers(columnIndex).ToString, _date)
                    Else
                        values.Add(headers(columnIndex).ToString, Data.Value)
                    End If
                    ' Moves to the next column for cells that carry no index of their own.
                    columnIndex += 1
                Next

            Catch ex As Exception
                m_Logger.Error("Exception while importing exel data", ex)
            End Try

            ' Rows that yielded no values, such as empty rows, are skipped without a message.
            If values.Count > 0 Then
                ' Each index column of the table must have a value in the row; a missing one is
                ' reported with the index, and the record is not added.
                Try
                    'check that all index fields have been sent
                    For Each i In table.Index
                        'check dictionary for key
                        If Not values.ContainsKey(CType(table.Columns(i), MXColumn).ShortName) Then
                            Throw New ApplicationException($"Index field {i} not supplied")
                        End If
                    Next

                    ' Conversion problems for single fields are appended by the table itself to
                    ' the same list.
                    table.AddRecordExcelFormat(values, ConversionProblem)

                Catch ex As ApplicationException
                    ' Expected failures are recorded with their message only.
                    ConversionProblem.Add($"Row {rowcount} not imported. Error = {ex.Message}")
                Catch ex As Exception
                    ' Unexpected failures add the full exception text to the report and are also
                    ' logged.
                    ConversionProblem.Add($"Row {rowcount} not imported. Error = {ex.Message & vbCrLf & ex.ToString}")
                    m_Logger.Error(ex)
                End Try
            End If

            rowcount += 1
        Next

        ' Sorted so the report reads in a stable order. Dictionary.Add throws if the same
        ' translated table name is already a key, so each table can be reported only once per
        ' dictionary.
        If ConversionProblem.Count > 0 Then
            Call ConversionProblem.Sort()
            ConversionProblems.Add(table.TableNameTranslated, ConversionProblem)
        End If
    End Sub

    '''*********************************************************************************
    Private Shared Function GetStyles() As XElement
        ' Every StyleID used elsewhere is defined here. Styles with Protection Protected="0" leave
        ' their cells editable on the protected sheets; the header and title styles keep the
        ' default locked protection.
        Dim _styles As XElement =
            <Styles>
                <Style ss:ID="Default" ss:Name="Normal">
                    <Alignment ss:Vertical="Bottom"/>
                    <Borders/>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s21">
                    <Alignment ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s22">
                    <Borders/>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="18" ss:Color="#FFFFFF" ss:Bold="1"/>
                    <Interior ss:Color="#000000" ss:Pattern="Solid"/>
                    <Protection/>
                </Style>
                <Style ss:ID="s23">
                    <Borders/>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000" ss:Bold="1"/>
                    <Interior ss:Color="#99CCFF" ss:Pattern="Solid"/>
                    <Protection/>
                </Style>
                <Style ss:ID="s24" ss:Name="Hyperlink">
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#0000FF" ss:Underline="Single"/>
                    <Protection/>
                </Style>
                <Style ss:ID="s25">
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="3"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000" ss:Bold="1"/>
                    <Interior ss:Color="#99CCFF" ss:Pattern="Solid"/>
                    <Protection/>
                </Style>
                <Style ss:ID="s27">
                    <Alignment ss:Horizontal="Right" ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat ss:Format="0"/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s29">
                    <Alignment ss:Vertical="Bottom"/>
                    <Borders/>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior ss:Color="#99CCFF" ss:Pattern="Solid"/>
                    <NumberFormat/>
                    <Protection/>
                </Style>
                <Style ss:ID="s70">
                    <Alignment ss:Horizontal="Right" ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat ss:Format=<%= GetCurrencyFormat() %>/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s71">
                    <Alignment ss:Horizontal="Right" ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat ss:Format="#,###0.000"/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s72">
                    <Alignment ss:Horizontal="Right" ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat ss:Format='#,##0.00" %"'/>
                    <Protection ss:Protected="0"/>
                </Style>
                <Style ss:ID="s73">
                    <Alignment ss:Horizontal="Right" ss:Vertical="Bottom"/>
                    <Borders>
                        <Border ss:Position="Bottom" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Left" ss:LineStyle="Continuous" ss:Weight="1"/>
                        <Border ss:Position="Right" ss:LineStyle="Continuous" ss:Weight="1"/>
                    </Borders>
                    <Font ss:FontName="Calibri" x:Family="Swiss" ss:Size="11" ss:Color="#000000"/>
                    <Interior/>
                    <NumberFormat ss:Format=<%= GetDateFormat() %>/>
                    <Protection ss:Protected="0"/>
                </Style>
            </Styles>

        ' A new element is built on every call; the currency and date formats are read from the
        ' current culture at that moment.
        Return _styles
    End Function

#Region " Styles related functions"
    ''' <summary>
    ''' This method creates format for Regional settings
    ''' </summary>
    ''' <returns>Regional Currency Format</returns>
    ''' <remarks></remarks>
    Protected Shared Function GetCurrencyFormat() As String
        ' The symbol comes from the current culture, so a file exported on machines with different
        ' regional settings shows different symbols.
        Dim currencySymbol As String = CultureInfo.CurrentCulture.NumberFormat.CurrencySymbol

        ' The number of fraction digits comes from the price column class and sets both the
        ' optional and the fixed digits.
        Dim digits As Integer = MXColumnPrice.getCurrencyDigits

        Dim builder As New StringBuilder

        With builder
            ' The symbol is quoted so the spreadsheet shows it literally. With symbol "$" and 2
            ' digits the parts are "\"$\"", "#,", "##", "0.", "00", giving "\"$\"#,##0.00".
            .Append($"""{currencySymbol}""")
            .Append("#,")
            .Append(New String("#"c, digits))
            .Append("0.")
            .Append(New String("0"c, digits))
        End With

        Return builder.ToString
    End Function

    Protected Shared Function GetDateFormat() As String
        ' The same pattern is used for the positive and negative sections of the format, separated
        ' by semicolons, and the empty third section hides zero values.
        Return $"{GetLongDateFormat()};{GetLongDateFormat()};"
    End Function

    Protected Shared Function GetLongDateFormat() As String
        Dim dateFormat As String

        ' The .NET "tt" designator is replaced with the spreadsheet's "AM/PM" token; a pattern
        ' ending in "h:mm:ss tt" becomes "h:mm:ss AM/PM". Patterns without "tt" stay as they are.
        dateFormat = CultureInfo.CurrentCulture.DateTimeFormat.FullDateTimePattern.Replace("tt", "AM/PM")

        Return dateFormat
    End Function

#End Region

    ''' <summary>
    ''' Measures the width of a string, used as the column width of the table worksheets
    ''' </summary>
    Protected Shared Function GetStringLength(StringToMeasure As String, g As Graphics, Fnt As Font) As Integer
        ' Width in the units of the Graphics object passed by the caller; CInt rounds to the
        ' nearest whole number, halves to even, so 87.6 becomes 88.
        Dim width As Double = g.MeasureString(StringToMeasure, Fnt).Width
        Return CInt(width)
    End Function

    ''' <summary>
    ''' Opens the exported file in the spreadsheet program with its path as the argument.
    ''' </summary>
    Protected Shared Sub StartExcel(ByVal Filename As String)
        Try
            Using MyProcess As New Process()
                ' The path is quoted so a file name containing spaces stays one argument.
                MyProcess.StartInfo.Arguments = $"""{Filename}"""
                MyProcess.StartInfo.FileName = "Excel"
                ' Disposing the Process object afterwards releases only its handle; the started
                ' program keeps running.
                MyProcess.Start()
            End Using
        Catch Ex As Win32Exception
            ' A launch failure, for example a missing executable, is logged and not passed on, so
            ' the export itself still counts as done.
            m_Logger.Error(Ex)
        End Try
    End Sub

#Region " Write via LINQ to Xml "
    ''' <summary>
    ''' Creates the Summary Worksheet with all the data that can be read directly from the database, this includes no analysed information. Links to all other tabs.
    ''' </summary>
    ''' <returns>XElement contains the tables worksheet </returns>
    ''' <remarks></remarks>
    Protected Shared Function GetSummaryWorksheet(WorkSheetName As String, HeaderCell1 As String, HeaderCell2 As String, Rows As List(Of KeyValuePair(Of String, String))) As XElement

        ' Three rows of title style come first: the two header cells, an empty row and the "Links"
        ' row. After them comes one hyperlink row per table, sorted by translated name.
        ' ExpandedRowCount is fixed at 200 whatever the number of links.
        Dim worksheet As XElement =
            <Worksheet ss:Name=<%= WorkSheetName %> ss:Protected="1">
                <Table ss:ExpandedColumnCount="2" ss:ExpandedRowCount="200" x:FullColumns="1" x:FullRows="1" ss:DefaultColumnWidth="54" ss:DefaultRowHeight="14.25">
                    <Column ss:Width="185.25" ss:Span="1"/>
                    <Row ss:Height="24" ss:StyleID="s22">
                        <Cell>
                            <Data ss:Type="String"><%= HeaderCell1 %></Data>
                        </Cell>
                        <Cell>
                            <Data ss:Type="String"><%= HeaderCell2 %></Data>
                        </Cell>
                    </Row>
                    <Row ss:Height="24" ss:StyleID="s22"/>
                    <Row ss:Height="24" ss:StyleID="s22">
                        <Cell>
                            <Data ss:Type="String">Links</Data>
                        </Cell>
                    </Row>
                    <%= From item As KeyValuePair(Of String, String) In Rows Order By item.Value
                        Select <Row ss:AutoFitHeight="0">
                                   <Cell ss:StyleID="s24" ss:HRef=<%= "#'" & item.Key & "'!A3" %>>
                                       <Data ss:Type="String"><%= item.Value %></Data>
                                   </Cell>
                               </Row> %>
                </Table>
                <%= GetWorksheetOptions(10) %>
            </Worksheet>

        ' The caller writes this element straight into the open Workbook.
        Return worksheet
    End Function

    ''' <summary>
    ''' Creates base options that should be implemented in every tab - ensures consistency in all tabs. This includes header and footer sizing.
    ''' </summary>
    ''' <returns>XElement containing the options element with default settings<worksheetoptions></worksheetoptions></returns>
    ''' <remarks></remarks>
    Protected Shared Function GetWorksheetOptions(TabColourIndex As Integer) As XElement
        ' Shared by the summary and table sheets; only the tab colour index differs. The Allow
        ' elements let users resize columns, insert and delete rows and sort even though the
        ' sheets are protected.
        Dim _worksheetOptions As XElement =
            <WorksheetOptions xmlns="urn:schemas-microsoft-com:office:excel">
                <PageSetup>
                    <Header x:Margin="0.3"/>
                    <Footer x:Margin="0.3"/>
                    <PageMargins x:Bottom="0.75" x:Left="0.7" x:Right="0.7" x:Top="0.75"/>
                </PageSetup>
                <Unsynced/>
                <Print>
                    <ValidPrinterInfo/>
                    <HorizontalResolution>300</HorizontalResolution>
                    <VerticalResolution>300</VerticalResolution>
                </Print>
                <TabColorIndex><%= TabColourIndex %></TabColorIndex>
                <Selected/>
                <ProtectObjects>True</ProtectObjects>
                <ProtectScenarios>True</ProtectScenarios>
                <AllowSizeCols/>
                <AllowInsertRows/>
                <AllowDeleteRows/>
                <AllowSort/>
            </WorksheetOptions>

        ' A new element is built for each call, so every worksheet gets its own copy.
        Return _worksheetOptions
    End Function
#End Region

#Region " Column Handling "
    ''' <summary>
    ''' The type checks run in this order and the first match wins, so a column class passing more
    ''' than one test gets the style of the earliest test. Any column matching none is styled as
    ''' text.
    ''' </summary>
    Protected Shared Function GetStyleForColumn(Column As MXColumn) As String
        If TypeOf Column Is MXColumnPrice Then
            Return "s70"
        End If
        If TypeOf Column Is MXColumnWeight Then
            Return "s71"
        End If
        If TypeOf Column Is MXColumnPercentage Then
            Return "s72"
        End If
        If TypeOf Column Is MXColumnDecimal Then
            Return "s27"
        End If
        If TypeOf Column Is MXColumnInteger Then
            Return "s27"
        End If
        If TypeOf Column Is MXColumnDateTime Then
            Return "s73"
        End If
        Return "s21" 'Text
    End Function
#End Region

End Class
