Imports System.Xml.Linq
Imports GalleNix
Imports Database_Editor
Imports Database
Imports log4net

''' <summary>
''' Encapsulates File specific information for a Label Design File
''' </summary>
''' <remarks></remarks>
Public Class LabelDesignFile
    Inherits DesignFileBase

#Region "Constants"

    ''' <summary>
    ''' Field type given to a field whose substitution code cannot be converted without a table
    ''' reference.
    ''' </summary>
    Private Const STR_GENERIC_FIELD = "251"
    ''' <summary>
    ''' Both directories start with a backslash because they are appended directly to the project
    ''' location.
    ''' </summary>
    Public Const Directory_Cap_Printers As String = "\Capabilities\Label Designer\Printers"
    Public Const Directory_Cap_Scales As String = "\Capabilities\Label Designer\Scales"

#End Region

#Region "Member Variables"

    'Logger
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(LabelDesignFile))
    Private ReadOnly m_Capability As String
    Private ReadOnly m_ScaleType As String
    Private m_ScaleCapabilityFileName As String
    Private m_PrinterCapabilityFileName As String
    Private m_StationeryItem As StationeryItem
    Private m_IsReceiptDesign As Boolean
    Private m_DesignFile As XDocument

#End Region

#Region "Construction"
    Public Sub New(containingProject As Project)
        'Design file not linked to a project item
        MyBase.New(containingProject, ICapabilityFile.CapabilityType.Label)

    End Sub

    Public Sub New(containingProject As Project, Filename As String, ScaleType As String, Phase As String)
        'Design file not linked to a project item
        MyBase.New(containingProject, ICapabilityFile.CapabilityType.Label, Filename, False)
        ' The alias is kept because WriteDesignToFile matches it, ignoring case, against "XM
        ' SERIES", "M SERIES", "IM SERIES", "XS SERIES" and "XSM SERIES". Any other value gets no
        ' printer capability file and no stationery setup.
        m_ScaleType = SupportedScales.GetAliasBasedOnScaleType(ScaleType)
        Dim version = (From scales In SupportedScales.Scale
                      Where scales.Type = Me.m_ScaleType _
                        And scales.Version = Phase Select scales.LabelVersion).FirstOrDefault
        ' The scale capability file name is the scale alias and label version joined by an
        ' underscore, e.g. alias "M Series" with label version "2" gives "M Series_2.xml". With no
        ' matching scale and phase the version is empty, giving "M Series_.xml".
        m_Capability = String.Format("{0}_{1}.xml", Me.m_ScaleType, version)
    End Sub

    Public Sub New(containingProject As Project, Filename As String)
        'Design file not linked to a project item
        MyBase.New(containingProject, ICapabilityFile.CapabilityType.Label, Filename, False)

    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' This method only works for design files not linked to a Project Item and it is used for creating designs as part of the install process.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub WriteDesignToFile()

        Dim LabelID As String

        ' The label ID is read before any edits. An empty ID means nothing is saved or recorded at
        ' the end.
        LabelID = getDesignFile().<SCALE_LABEL>.@label_id
        getDesignFile().<SCALE_LABEL>.@valid_label = "true"
        getDesignFile().<SCALE_LABEL>.@scale_cap_file =
                    ContainingProject.Location & Directory_Cap_Scales & "\" & m_Capability

        'Add XM & M printer capabilities for label designer to use
        Select Case m_ScaleType.ToUpperInvariant
            Case "XM SERIES"
                getDesignFile().<SCALE_LABEL>.@printer_cap_file = ContainingProject.Location & Directory_Cap_Printers & "\XM Series_Printer.xml"
            Case "M SERIES"
                getDesignFile().<SCALE_LABEL>.@printer_cap_file = ContainingProject.Location & Directory_Cap_Printers & "\M Series_Printer_M2.xml"
            Case "IM SERIES"
                getDesignFile().<SCALE_LABEL>.@printer_cap_file = ContainingProject.Location & Directory_Cap_Printers & "\IM Series_Printer.xml"
            Case "XS SERIES"
                m_DesignFile.<SCALE_LABEL>.@printer_cap_file = ContainingProject.Location & Directory_Cap_Printers & "\XS Series_Printer.xml"
            Case "XSM SERIES"
                m_DesignFile.<SCALE_LABEL>.@printer_cap_file = ContainingProject.Location & Directory_Cap_Printers & "\XSM Series_Printer.xml"
        End Select


        ' XM Series is left out here, so XM designs keep the name, receipt flag and stationery
        ' they already have.
        Select Case m_ScaleType.ToUpperInvariant
            Case "M SERIES", "IM SERIES", "XS SERIES", "XSM SERIES"
                With getDesignFile()

                    .<SCALE_LABEL>.@name = "Label " & LabelID
                    .<SCALE_LABEL>.@receipt_design = "false"
                    'add a stationary field to the label
                    Try
                        ' Any failure while setting up stationery is only logged. The design is
                        ' still saved below.
                        Dim Stationeries As New Stationery(Me.ContainingProject.StationeryFile)

                        If Stationeries IsNot Nothing Then
                            'just pick the first stationery from the default stationery file
                            Dim Stationery As StationeryItem = Stationeries.StationeryItems(0)

                            If Not Stationery Is Nothing Then
                                'replace the stationery element
                                .Root.Element("STATIONERY").ReplaceWith(Stationery.ToXElement)
                            Else
                                'The label stationery file does not exist so we will need to manually create one
                                .<SCALE_LABEL>.<STATIONERY>.@name = "59mm x 160mm"
                                .<SCALE_LABEL>.<STATIONERY>.@continous = "false"
                                ' Sizes are in hundredths of a millimetre: 5900 is 59mm and 16000
                                ' is 160mm, matching the name above.
                                .Root.Element("STATIONERY").Add(<ROLL_WIDTH>5900</ROLL_WIDTH>)
                                .Root.Element("STATIONERY").Add(<LABEL_HEIGHT>16000</LABEL_HEIGHT>)
                                .Root.Element("STATIONERY").Add(<MARGIN_LEFT>0</MARGIN_LEFT>)
                                .Root.Element("STATIONERY").Add(<MARGIN_RIGHT>0</MARGIN_RIGHT>)
                                .Root.Element("STATIONERY").Add(<GAP>200</GAP>)
                                .Root.Element("STATIONERY").Add(<IMAGE/>)
                            End If
                        End If

                    Catch exception As Exception
                        m_Logger.Error(exception)
                    End Try

                End With

        End Select

        If LabelID <> "" Then

            ' The ID is zero padded to three digits, e.g. "7" gives "Label 007.awx". Longer IDs
            ' such as "1234" are kept as they are.
            Filename = ContainingProject.Location & "\Data\Labels" & "\Label " & LabelID.PadLeft(3, "0"c) & ".awx"
            getDesignFile().Save(Filename)

            'Set values for comparing details with the one in the label directory
            m_ScaleCapabilityFileName = getDesignFile().<SCALE_LABEL>.@scale_cap_file
            ' These are cached from the saved document so later comparisons see the paths that
            ' were written.
            m_PrinterCapabilityFileName = getDesignFile().<SCALE_LABEL>.@printer_cap_file

            'Save the details in the design
            Me.GetDetails(getDesignFile)

            ' Save the details into the database
            Me.AddUpdateDesignInDatabase(MyBase.State)

        End If

    End Sub

    ''' <summary>
    ''' Checks that the Stationery used in the Label Design actually exist
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Open()
        If AllowEditing Then
            ' The stationery check runs before the editor opens, so the project stationery file
            ' already holds the design's stationery.
            CheckStationeryExists()
            EditorManager.EditLabel(ContainingProject, Filename)
        End If
    End Sub

    Public Function CheckStationeryExists() As Boolean
        Return AddStationery(ContainingProject.StationeryFile)
    End Function

    Public Function CheckStationeryExists(StationeryFile As String) As Boolean
        Return AddStationery(StationeryFile)
    End Function

    ''' <summary>
    ''' m_StationeryItem must already be set, normally by GetDetails. Returns False, without
    ''' changing anything, when the stationery file is missing.
    ''' </summary>
    Private Function AddStationery(StationeryFileName As String) As Boolean
        'Check it exists and create it if it doesn't
        If IO.File.Exists(StationeryFileName) Then
            Dim Stationery As New Stationery(StationeryFileName)

            ' StationeryComparer decides what counts as a duplicate. The file is saved only when
            ' an item is added.
            If Not Stationery.StationeryItems.Contains(m_StationeryItem, New StationeryComparer) Then
                Stationery.StationeryItems.Add(m_StationeryItem)
                Stationery.Save()
            End If

            'Remove and re-add the Stationery data to always double check that it is present in the Label
            UpdateStationery(m_StationeryItem.Name)
            Return True
        Else
            m_Logger.DebugFormat("Could not find stationery file - {0} when searching for {1}", StationeryFileName, m_StationeryItem.Name)
            Return False
        End If

    End Function

    Public Overrides Sub Save()

        With getDesignFile()

            ' ID and name are written into the label_id, name and DESC attributes before saving,
            ' so all three stay in step.
            .<SCALE_LABEL>.@label_id = Me.ID
            .<SCALE_LABEL>.@name = Me.Name

            .<SCALE_LABEL>.<ATTRIBUTES>.<DESC>.@value = Me.Name

            .Save(Filename)

        End With

    End Sub

    Public Sub refresh()
        ' Drops the cached document. The next access reloads from disk, and unsaved edits are
        ' lost.
        m_DesignFile = Nothing
    End Sub

    ''' <summary>
    ''' Gets the parsed xml document, if it is no longer available then it reads the file from disk.
    ''' </summary>
    ''' <returns>The xml document associated with the design file represented by this class</returns>
    Private Function getDesignFile() As XDocument
        ' Every edit in this class goes through this one cached document, so changes build up
        ' until something saves it.
        If IsNothing(m_DesignFile) Then
            m_DesignFile = XDocument.Load(Filename)
        End If
        Return m_DesignFile
    End Function

#End Region

#Region "File Details"

    Public Overrides Sub UpdateCapabilityLocations()

        Dim CurrentScaleCapFile As String
        Dim CurrentPrinterCapFile As String
        Dim NewScaleCapFile As String
        Dim NewPrinterCapFile As String

        With getDesignFile()
            CurrentScaleCapFile = .<SCALE_LABEL>.@scale_cap_file
            CurrentPrinterCapFile = .<SCALE_LABEL>.@printer_cap_file
            ' Only the file name is kept and the directory is rebuilt from the project. E.g.
            ' "C:\Old\Capabilities\Label Designer\Scales\M Series_2.xml" in project "D:\Proj"
            ' becomes "D:\Proj\Capabilities\Label Designer\Scales\M Series_2.xml".
            NewScaleCapFile = ContainingProject.Location & LabelDesignFile.Directory_Cap_Scales & "\" & IO.Path.GetFileName(CurrentScaleCapFile)
            NewPrinterCapFile = ContainingProject.Location & LabelDesignFile.Directory_Cap_Printers & "\" & IO.Path.GetFileName(CurrentPrinterCapFile)

            ' The file is saved and marked edited only when a path actually changes, so unmoved
            ' designs are not flagged.
            If CurrentScaleCapFile <> NewScaleCapFile OrElse CurrentPrinterCapFile <> NewPrinterCapFile Then
                .<SCALE_LABEL>.@scale_cap_file = NewScaleCapFile
                .<SCALE_LABEL>.@printer_cap_file = NewPrinterCapFile
                .Save(Me.Filename)
                State = DesignStateEnum.AddedOrEdited
            End If
        End With

        ' The cached paths are updated whether or not the file was saved.
        m_ScaleCapabilityFileName = NewScaleCapFile
        m_PrinterCapabilityFileName = NewPrinterCapFile

    End Sub

    ''' <summary>
    ''' Gets the design info of the instance of this class, if the file is not linked to a project item then nothing will happen
    ''' </summary>
    ''' <remarks>This is used by the thumbnail provider and by the <see cref="ConvertFieldToXM31Format">conversion code</see>
    ''' Called  </remarks>
    Public Overrides Sub GetDetails()

        'get the data associated with this label design
        GetDetails(getDesignFile)


    End Sub

    ''' <summary>
    ''' Updates in the XElement passed in. (It does not subsequently save the file to disk. So this must be done asyncronously)
    ''' </summary>
    ''' <param name="DesignFile">The design to be updated</param>
    ''' <remarks></remarks>
    Private Overloads Sub GetDetails(DesignFile As XDocument)

        Dim Base64ImageText As String = ""

        ' CInt throws if label_id is missing or not numeric.
        ID = CInt(DesignFile.<SCALE_LABEL>.@label_id)
        Name = DesignFile.<SCALE_LABEL>.@name

        ' Only the exact lower case "true" marks a receipt design.
        If DesignFile.<SCALE_LABEL>.@receipt_design = "true" Then
            m_IsReceiptDesign = True
        Else
            m_IsReceiptDesign = False
        End If

        'scale capabilities filename
        m_ScaleCapabilityFileName =
            Database.MXDatabase.fixCapFileLocations(
                                            DesignFile.<SCALE_LABEL>.@scale_cap_file,
                                            ContainingProject.Location)

        'printer capabilities file
        m_PrinterCapabilityFileName =
            Database.MXDatabase.fixCapFileLocations(
                                            DesignFile.<SCALE_LABEL>.@printer_cap_file,
                                            ContainingProject.Location)

        'Get the Stationery Details
        For Each Element In DesignFile.<SCALE_LABEL>.<STATIONERY>
            m_StationeryItem = New StationeryItem(Element)

            'only create the stationery file if it doesn't exist 
            If m_StationeryItem.Name <> "0 x 0" Then
                ' This runs once per STATIONERY element. m_StationeryItem ends up holding the last
                ' one.
                CheckStationeryExists()
            End If
        Next

        'Get the Thumbnail Image
        Base64ImageText = DesignFile.<SCALE_LABEL>.<thumbnail>.Value

        ' A missing or empty thumbnail falls back to the built-in resource image.
        If Base64ImageText <> "" Then
            'parse it
            Dim byteBuffer As Byte()
            ReDim byteBuffer(Base64ImageText.Length - 1)
            byteBuffer = System.Convert.FromBase64CharArray(Base64ImageText.ToCharArray, 0, Base64ImageText.Length)

            'get the memory stream
            Dim ioStream As New System.IO.MemoryStream(byteBuffer)
            ' The memory stream is left open because GDI+ needs the stream for the lifetime of the
            ' image.
            Thumbnail = Drawing.Bitmap.FromStream(ioStream)
        Else
            Thumbnail = My.Resources.Help2
        End If

    End Sub

#End Region

#Region "Conversions"

    ''' <summary>
    ''' Converts the Database Substitution code in the fields to the most recent syntax, but without reference to a table.
    ''' </summary>
    Public Function ConvertFieldDataSources() As Boolean

        Dim DBSubCode As String

        Try
            With getDesignFile()
                If .<SCALE_LABEL>.@label_id = "0" Then
                    .<SCALE_LABEL>.@label_id = "98"
                End If

                For Each Field In .<SCALE_LABEL>.<FIELDS>.<FIELD>
                    Select Case Field.@field_type
                        ' field_type is compared as a number, so a non-numeric type throws and the
                        ' exception below ends the loop. E.g. DSR "5" becomes
                        ' "%%+'MSG'['5','14'].'ST1'%%".
                        Case 11, 12, 13
                            DBSubCode = String.Format("%%+'MSG'['{0}','14'].'ST1'%%", Field.<DSR>.@value)
                            Field.<DSR>.@value = DBSubCode
                        Case 53
                            If Field.<DSR>.@value = 0 Then
                                Field.<DSR>.@value = 999999
                            End If
                    End Select
                Next
            End With
            ConvertFieldDataSources = True
        Catch exception As Exception
            m_Logger.Error(exception)
        End Try

    End Function

    ''' <summary>
    ''' Converts the fonts, shrink to fit and the Database Substitution code in the fields.
    ''' </summary>
    ''' <param name="ConversionProblems">An output for a dictionary mapping from labelID to a list of problems for that label. </param>
    ''' <returns>A conversion result</returns>
    ''' <remarks></remarks>
    Public Function ConvertFieldToXM31Format(
            ConvertUp As Boolean,
            ByRef ConversionProblems As Dictionary(Of String, List(Of String))
            ) _
        As ConversionBase.conversionResult

        ' Per field results are combined with andConversionResult, starting from 0.
        ConvertFieldToXM31Format = 0
        Dim FieldProblems As List(Of String) = New List(Of String)
        Dim LabelID As Integer = 0
        Try
            With getDesignFile()
                ' Problems are keyed as "Label " plus this ID. Dictionary.Add throws outside the
                ' Try if that key is already present.
                LabelID = CInt(.<SCALE_LABEL>.@label_id)
                For Each Field In .<SCALE_LABEL>.<FIELDS>.<FIELD>
                    ConvertFieldToXM31Format = ConversionBase.andConversionResult(ConvertFieldToXM31Format, ConvertDSRSubstitutionCode(ConvertUp, FieldProblems, Field))
                    ' Each call shifts the font height by 35, so a design must be converted only
                    ' once per direction. E.g. 120 becomes 85 going up and back to 120 going down.
                    ConvertFieldFontHeight(ConvertUp, Field)

                    If Field.@field_type = "56" Then
                        'Field is a Pole barcode, which needs to be reset
                        If ConvertUp Then
                            ' Pole barcode fields get FT "6" when converting up and "0" when
                            ' converting down.
                            Field.<FT>.@value = "6"
                        Else
                            Field.<FT>.@value = "0"
                        End If
                    End If
                Next

                If Not ConvertUp Then
                    'In XM3.x Shrink to fit was removed, as its functionality was obsoleted by better formulas, so we must pull this out of the design, and ignore it.
                    ConvertShrinkToFitFields(ConvertUp)
                End If
            End With
        Catch ex As Exception
            m_Logger.Error(ex)
            ConvertFieldToXM31Format = ConversionBase.andConversionResult(ConvertFieldToXM31Format, ConversionBase.conversionResult.ErrorDuringConversion)
        End Try
        ' Problems found before an exception are still recorded.
        If FieldProblems.Count > 0 Then
            ConversionProblems.Add(("Label " & LabelID), FieldProblems)
        End If
    End Function

    ''' <summary>
    ''' In case others need to know how we should be dealing with this particular case. 
    ''' </summary>
    Private Const INT_FONT_HEIGHT_DELTA As Integer = 35

    Private Shared Function ConvertDSRSubstitutionCode(
            ConvertUp As Boolean, ByRef FieldProblems As List(Of String), ByRef Field As XElement
            ) _
        As ConversionBase.conversionResult

        ConvertDSRSubstitutionCode = 0
        Dim oldDSR As String
        Dim newDSR As String

        oldDSR = Field.<DSR>.@value
        If Not oldDSR Is Nothing Then
            ' Only DSR values holding substitution code ("%%+") are converted. Other fields keep
            ' their DSR.
            If oldDSR.Contains("%%+") Then
                'Do some conversions 
                Dim TableName As String = String.Empty
                newDSR = String.Empty

                If ConvertUp Then
                    newDSR = GalleNix.NativeMethods.UpConvert(oldDSR, TableName)
                Else
                    newDSR = GalleNix.NativeMethods.DownConvert(oldDSR, TableName)
                End If

                ' An empty TableName means the conversion needed no table, so the new code can be
                ' applied in place.
                If TableName = String.Empty Then
                    'We found a change we could make without a table .. Make the change
                    If newDSR <> "" And newDSR <> oldDSR Then
                        m_Logger.TraceFormat("OldDSR={{{0}}}   NewDSR={{{1}}}", oldDSR, newDSR)
                        Field.<DSR>.@value = newDSR
                        ' table_ref is rewritten only when it also holds substitution code.
                        If Not Field.<DSR>.@table_ref Is Nothing AndAlso Field.<DSR>.@table_ref.Contains("%%+") Then
                            Field.<DSR>.@table_ref = newDSR
                        End If
                    End If
                Else
                    'BREAK OUT when we get to a database reference
                    Dim RefX() As String = TableName.Split(","c)
                    ' TableName must hold at least three comma separated parts. The message puts
                    ' the second part first, e.g. "A,B,C" gives "B (A, C)".
                    FieldProblems.Add(String.Format("{0} ({1}, {2}){3}{4}Old Data source: {5}{3}",
                                            RefX(1), RefX(0), RefX(2), vbNewLine, vbTab, oldDSR))
                    ' The field becomes a generic field and its DSR becomes a translated failure
                    ' message, so the problem shows on the label.
                    Field.@field_type = STR_GENERIC_FIELD
                    Field.<DSR>.@value = Localisation.Translate.GetScreenText("Failed to convert substitution code")
                    Try
                        If Field.<DESC>.Any Then
                            Field.<DESC>.@value = TableName
                        Else
                            Field.Add(<DESC value=<%= TableName %>/>)
                        End If
                    Catch ex As Exception
                        'Add a description
                        Field.Add(<DESC value=<%= TableName %>/>)
                    End Try

                    ' The table reference is cleared so the generic field no longer points at a
                    ' table.
                    Field.<DSR>.@table_ref = ""
                    ' A table reference makes the result PartiallySuccessful rather than failed.
                    ConvertDSRSubstitutionCode = ConversionBase.andConversionResult(ConvertDSRSubstitutionCode, ConversionBase.conversionResult.PartiallySuccessful)
                End If
            End If

        End If
        'This can happen now if we end up with a dynamic field that does not contain a "%%+"
        If Field.@field_type = STR_GENERIC_FIELD AndAlso Field.<DESC>.@value = "" AndAlso
            Not Field.<DSR>.@value.Contains("%%+") Then
            ' A generic field with an empty description takes its DSR text as the description.
            Field.<DESC>.@value = Field.<DSR>.@value
        End If
    End Function

    ''' <summary>
    ''' Converts the font heights, as there is no conversion for this available in XM3.1, this conversion needs to happen here.
    ''' </summary>
    ''' <param name="ConvertUp">Direction of conversion</param>
    ''' <param name="Field">Field to convert</param>
    ''' <remarks></remarks>
    Private Shared Sub ConvertFieldFontHeight(ConvertUp As Boolean, ByRef Field As XElement)

        'since the font heights vary depending on printer, for a given font point height, for consistency we assume a nominal amount of dpi pixels per point
        'and we convert the font heights accordingly.
        'nominally for the XM3 this is 288 dpi pixels per point,(eg the default size, is sized at about 72points,  288/72 = 4 pixels per "point")
        'For the M series printer there are 203 pixels per point. but lets keep this for nowand convert them the reverse way. 
        'so the height delta gets removed

        If ConvertUp Then
            ' FNH must hold an integer, or CInt throws.
            Field.<FNH>.@value =
                CInt(Field.<FNH>.@value) - INT_FONT_HEIGHT_DELTA
        Else
            Field.<FNH>.@value =
                CInt(Field.<FNH>.@value) + INT_FONT_HEIGHT_DELTA
        End If

    End Sub

    ''' <summary>
    ''' Converts the Shrink to fit functonality, which is no longer in XM31. 
    ''' </summary>
    ''' <param name="ConvertUp"></param>
    ''' <remarks></remarks>
    Public Sub ConvertShrinkToFitFields(ConvertUp As Boolean)

        With getDesignFile()
            For Each Field In .<SCALE_LABEL>.<FIELDS>.<FIELD>
                Try
                    If ConvertUp Then
                        ' Converting up, shrink to fit ("FSTF" 1) becomes FVL "3" and the FSTF
                        ' element is always dropped.
                        If Field.<FSTF>.@value = "1" Then
                            Field.<FVL>.@value = "3"
                        End If
                        Field.<FSTF>.Remove()
                    Else
                        ' Converting down reverses this: FVL "3" becomes "0" and an FSTF of 1 is
                        ' added back.
                        If Field.<FVL>.@value = "3" Then
                            'The field had autofit functionality removed from it, and replaced with a fit to width setting
                            Field.<FVL>.@value = "0"
                            Field.Add(<FSTF value="1"/>)
                        End If
                    End If
                Catch ex As NullReferenceException
                    ' A field missing an element is logged and skipped, and the remaining fields
                    ' are still converted.
                    m_Logger.Error(ex)
                End Try
            Next
        End With

    End Sub

#End Region

#Region "Get /Set"

    Public ReadOnly Property StationeryItem As StationeryItem
        Get
            Return m_StationeryItem
        End Get
    End Property

    Public ReadOnly Property ScaleCapabilityFile As String
        Get
            Return m_ScaleCapabilityFileName
        End Get
    End Property

    Public ReadOnly Property PrinterCapabilityFile As String
        Get
            Return m_PrinterCapabilityFileName
        End Get
    End Property

    Public ReadOnly Property IsReceipt As Boolean
        Get
            Return m_IsReceiptDesign
        End Get
    End Property
#End Region

#Region "Stationery/Printer"

    ''' <summary>
    ''' Checks the stationery in the stationery files exists and add it if it does not, then replaces the designs stationery update will Stationery items
    ''' </summary>
    ''' <param name="NewStationeryName"></param>
    ''' <remarks></remarks>
    Public Sub UpdateStationery(NewStationeryName As String)

        Dim Stationeries As New Stationery(ContainingProject.StationeryFile)
        If Not m_StationeryItem.IsAutogeneratedName Then

            For Each Item In Stationeries.StationeryItems
                If Item.Name = NewStationeryName Then
                    If Not m_StationeryItem.Compare(Item) Then
                        m_StationeryItem = Item
                        With getDesignFile()
                            ' The STATIONERY element is re-added just before PRINTER to keep that
                            ' order. The root must hold a PRINTER element.
                            .Root.Element("STATIONERY").Remove()
                            .Root.Element("PRINTER").AddBeforeSelf(m_StationeryItem.ToXElement)
                            .Save(Filename)
                            State = DesignStateEnum.AddedOrEdited
                        End With
                    End If
                    'Once we find it and check its still the same, or update if its different, we don't need to iterate through the collection any more
                    Exit For
                End If
            Next

        ElseIf Filename IsNot Nothing Then
            With getDesignFile()
                If .<SCALE_LABEL>.<STATIONERY>.@name <> NewStationeryName Then
                    .Root.Element("STATIONERY").Remove()
                    .Root.Element("PRINTER").AddBeforeSelf(m_StationeryItem.ToXElement)
                    .Save(Filename)
                    State = DesignStateEnum.AddedOrEdited
                End If
            End With
        End If
    End Sub

    Public Sub UpdatePrinter(NewPrinterType As String)

        If NewPrinterType IsNot Nothing Then
            With getDesignFile()
                ' The comparison is against the full path string, so the same file given by a
                ' different path still counts as a change.
                If .<SCALE_LABEL>.@printer_cap_file <> NewPrinterType Then
                    m_PrinterCapabilityFileName = NewPrinterType
                    .<SCALE_LABEL>.@printer_cap_file = NewPrinterType
                    .Root.Element("PRINTER").Remove()
                    Dim Printer As New PrinterItem(NewPrinterType)
                    ' The new PRINTER element goes directly after STATIONERY, keeping STATIONERY
                    ' before PRINTER.
                    .Root.Element("STATIONERY").AddAfterSelf(Printer.ToXElement)
                    .Save(Filename)
                    State = DesignStateEnum.AddedOrEdited

                End If
            End With
        End If
    End Sub

    Public Sub RefreshStationery()
        'Update the Stationery to the project Default
        Dim Stationeries As New Stationery(ContainingProject.StationeryFile)

        ' Items are matched by name only. Every item is checked, and a later match with the same
        ' name replaces an earlier one.
        For Each Item In Stationeries.StationeryItems
            If Item.Name = m_StationeryItem.Name Then
                If Not m_StationeryItem.Compare(Item) Then
                    m_StationeryItem = Item
                    With getDesignFile()
                        .Root.Element("STATIONERY").Remove()
                        .Root.Element("PRINTER").AddBeforeSelf(m_StationeryItem.ToXElement)
                        .Save(Filename)
                        State = DesignStateEnum.AddedOrEdited
                    End With
                End If
            End If
        Next
    End Sub

#End Region

    Public Overrides Property State As DesignStateEnum
        Get
            State = MyBase.State
            'Check the database for a more up to date state
            If ContainingProject IsNot Nothing Then
                Dim LabelsTable As MXTable = ContainingProject.Database.GetLabelDesignTable()
                If LabelsTable IsNot Nothing Then
                    ' The row is found by PFID equal to this design's ID. Its _CF column replaces
                    ' the base state when present.
                    Dim Row As DataRow = LabelsTable.FindRow(New Dictionary(Of String, String) From {{LabelsTable.GetColumnLongName("PFID"), ID}})
                    If Row IsNot Nothing Then
                        State = Row("_CF")
                    End If
                End If
            End If
        End Get
        Set(value As DesignStateEnum)
            ' Only the base state is set here. The database row the getter reads is not written.
            MyBase.State = value
        End Set
    End Property

End Class
