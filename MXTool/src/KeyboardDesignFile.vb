' Wraps one keyboard design XML document, whose root "menu" element holds "keyboard" elements that
' in turn hold keys and their "property" children. The document is loaded once by getDesignFile
' and cached in m_DesignFile, so every method edits the same in-memory tree until Refresh drops
' it. Construction either binds an ID only, reads the dynamic keyboard type, or, for an uploaded
' design, resolves the capability file from scale type and phase and then fills in default key
' text, border colours, zoom level and missing keys. The other members patch the tree after
' conversions, write name, id, capability path and keyboard references back through Save or
' WriteDesignToFile, and mirror the design and its keyboards into the project's first database
' design.
Imports System.IO
Imports System.Linq
Imports System.Xml.Linq
Imports System.Drawing
Imports Localisation
Imports MXTool.Database
Imports MXTool.Database.GalrorenCol
Imports MXTool.Database.MXDatabase
Imports Database_Editor

''' <summary>
''' A keyboard-type design built on DesignFileBase. ID, Name, Filename, State and Thumbnail come
''' from the base class and are synchronised with the XML by Save and GetDetails.
''' </summary>
Public Class KeyboardDesignFile
    Inherits DesignFileBase

#Region "Declarations"
    ''' <summary>
    ''' This is appended straight after ContainingProject.Location, so it starts with a backslash.
    ''' SetCapabilityFileName and UpdateCapabilityLocations both build capability paths under it.
    ''' </summary>
    Public Const Directory_Cap As String = "\Capabilities\Keyboard Designer"
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(KeyboardDesignFile))
    ''' <summary>
    ''' Menu type codes for which Save leaves each keyboard's reference attribute as it is. Any
    ''' other menu type has every keyboard reference overwritten with the design ID.
    ''' </summary>
    Private ReadOnly m_MenuTypeKeyboards() As Integer = {16, 17, 20, 60, 61, 62, 63, 64, 65}
    ''' <summary>
    ''' This is set only by the upload constructor, which stores the alias rather than the raw scale
    ''' type. GetCalculatedScaleType falls back to it for keyboard types it does not list.
    ''' </summary>
    Private ReadOnly m_ScaleType As String
    ''' <summary>
    ''' This is read from the menu's type attribute by the upload constructor and by GetDetails. It
    ''' drives the capability name, GetKeyCount and GetCalculatedScaleType.
    ''' </summary>
    Private m_KeyboardType As KeyboardTypeEnum
    ''' <summary>
    ''' Save writes this in lower case to the menu's dynamic_keyboard_type attribute, and the
    ''' filename-only constructor parses it back without regard to case.
    ''' </summary>
    Private m_DynamicKeyboardType As DynamicKeyboardType
    ''' <summary>
    ''' Holds the full path of the capability file. Save copies it into the menu's capability
    ''' attribute, and GetDetails and UpdateCapabilityLocations refresh it.
    ''' </summary>
    Private m_CapabilityFileName As String
    ''' <summary>
    ''' Nothing here means the next getDesignFile call reloads the file from disk.
    ''' </summary>
    Private m_DesignFile As XDocument
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Binds only the type and ID through the base class. The design file is not read until a later
    ''' call needs it.
    ''' </summary>
    Public Sub New(ContainingProject As Project, ID As Integer)
        MyBase.New(ContainingProject, ICapabilityFile.CapabilityType.Keyboard, ID)
    End Sub

    ''' <summary>
    ''' Used for uploaded designs. It picks the capability file from the scale alias, the phase and
    ''' the menu type, then normalises the keys through PopulateUploadedDesign. For example, with
    ''' alias A and keyboard version 03, an MSeries64Keys design points at A_UK_03_Small M Style.xml
    ''' under the capability directory.
    ''' </summary>
    Public Sub New(containingProject As Project, Filename As String, ScaleType As String, Phase As String)
        MyBase.New(containingProject, ICapabilityFile.CapabilityType.Keyboard, Filename, False)

        ' get the type of keyboard from the design file
        Dim ns As XNamespace = ""
        ' An empty namespace makes these names match unqualified elements. Every method in the
        ' class builds its element names the same way.
        Dim name_menu As XName = ns.GetName("menu")

        ' The alias is kept so that the query below compares it with the Type column of
        ' SupportedScales.Scale.
        m_ScaleType = SupportedScales.GetAliasBasedOnScaleType(ScaleType)
        ' FirstOrDefault gives Nothing when no scale matches both alias and phase. String.Format
        ' then leaves that placeholder empty, so the name becomes something like A_UK__TK1.xml.
        Dim KeyboardVersion As String = (From scales In SupportedScales.Scale Where scales.Type = m_ScaleType And scales.Version = Phase Select kv = scales.KeyboardVersion).FirstOrDefault
        ' This first getDesignFile call loads and caches the document. PopulateUploadedDesign
        ' relies on that, because it reads m_DesignFile directly.
        m_KeyboardType = Convert.ToInt32(getDesignFile().Elements(name_menu).@type)

        ' Each supported type adds a UK_ or XX_ prefix and a layout suffix. MSeriesTK and
        ' IM80KeyTK1 both end in _TK1, and MSeriesTK2 and IM80KeyTK2 both end in _TK2.
        Select Case m_KeyboardType
            Case KeyboardTypeEnum.MSeries117Keys
                KeyboardVersion = String.Format("UK_{0}_Large M Style", KeyboardVersion)
            Case KeyboardTypeEnum.MSeries64Keys
                KeyboardVersion = String.Format("UK_{0}_Small M Style", KeyboardVersion)
            Case KeyboardTypeEnum.MSeriesTK
                KeyboardVersion = String.Format("UK_{0}_TK1", KeyboardVersion)
            Case KeyboardTypeEnum.M2Series117Keys
                KeyboardVersion = String.Format("UK_{0}_Large M2 Style", KeyboardVersion)
            Case KeyboardTypeEnum.M2Series65Keys
                KeyboardVersion = String.Format("UK_{0}_Small Flexible M2 Style", KeyboardVersion)
            Case KeyboardTypeEnum.M2SeriesTouch24Key
                KeyboardVersion = String.Format("UK_{0}_24 Touch Key", KeyboardVersion)
            Case KeyboardTypeEnum.M2SeriesTouch5Key
                KeyboardVersion = String.Format("UK_{0}_5 Touch Key", KeyboardVersion)
            Case KeyboardTypeEnum.MSeriesTK2
                KeyboardVersion = String.Format("UK_{0}_TK2", KeyboardVersion)
            Case KeyboardTypeEnum.IM42Key
                KeyboardVersion = String.Format("UK_{0}_Single", KeyboardVersion)
            Case KeyboardTypeEnum.IM60Key
                KeyboardVersion = String.Format("UK_{0}_Dual", KeyboardVersion)
            Case KeyboardTypeEnum.IM80KeyTK1
                KeyboardVersion = String.Format("UK_{0}_TK1", KeyboardVersion)
            Case KeyboardTypeEnum.IM80KeyTK2
                KeyboardVersion = String.Format("UK_{0}_TK2", KeyboardVersion)
            Case KeyboardTypeEnum.XSSeries58Key
                KeyboardVersion = String.Format("XX_{0}_58 Key", KeyboardVersion)
            Case KeyboardTypeEnum.XSSeriesTK
                KeyboardVersion = String.Format("XX_{0}_TK", KeyboardVersion)
            Case KeyboardTypeEnum.XMMain
                KeyboardVersion = String.Format("XX_{0}_Main Screen", KeyboardVersion)
            Case KeyboardTypeEnum.XMPayment
                KeyboardVersion = String.Format("XX_{0}_Payment", KeyboardVersion)
            Case KeyboardTypeEnum.XMMoreBar
                KeyboardVersion = String.Format("XX_{0}_More Bar", KeyboardVersion)
            Case KeyboardTypeEnum.XMFixed
                KeyboardVersion = String.Format("XX_{0}_Fixed Keys", KeyboardVersion)
            Case KeyboardTypeEnum.XMUserFunctions
                KeyboardVersion = String.Format("XX_{0}_User Functions", KeyboardVersion)
            Case KeyboardTypeEnum.XMOperators
                KeyboardVersion = String.Format("XX_{0}_Operators", KeyboardVersion)
            Case Else
                ' An unlisted type aborts construction with a translated message before any
                ' capability path is set or any key is changed.
                Throw New ApplicationException(String.Format(Translate.GetScreenText("Design type {0} is not supported"), m_KeyboardType))
        End Select


        ' get filename from scale details
        SetCapabilityFileName(String.Format("{0}_{1}.xml", m_ScaleType, KeyboardVersion))

        ' This must run after m_KeyboardType is set, because GetKeyCount and AddMissingKeys
        ' (through GetCalculatedScaleType) branch on it.
        PopulateUploadedDesign()
    End Sub

    ''' <summary>
    ''' Opens an existing design file and fills in the dynamic keyboard type. The
    ''' updateDesignInDatabase flag goes to the base constructor only.
    ''' </summary>
    Public Sub New(containingProject As Project, Filename As String, Optional updateDesignInDatabase As Boolean = True)
        MyBase.New(containingProject, ICapabilityFile.CapabilityType.Keyboard, Filename, updateDesignInDatabase)

        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")

        ' set default value
        m_DynamicKeyboardType = DynamicKeyboardType.Group

        ' update value from xml file
        Dim value As String = getDesignFile().Elements(name_menu).@dynamic_keyboard_type
        ' Each enum name is compared case-insensitively with the attribute, so "GROUP" and "group"
        ' both select Group. A missing attribute or an unknown value keeps the Group default set
        ' above.
        For Each thing In [Enum].GetValues(GetType(DynamicKeyboardType))
            If value IsNot Nothing AndAlso thing.ToString().ToLowerInvariant() = value.ToLowerInvariant() Then
                m_DynamicKeyboardType = CType(thing, DynamicKeyboardType)
            End If
        Next
    End Sub
#End Region

#Region "General file manipulation"
    ''' <summary>
    ''' The next getDesignFile call rereads the file from disk, so any edits to the cached tree that
    ''' were not saved are discarded.
    ''' </summary>
    Public Sub Refresh()
        m_DesignFile = Nothing
    End Sub

    ''' <summary>
    ''' The file is loaded on the first call and the same XDocument is returned afterwards. Changing
    ''' Filename later does not reload it; WriteDesignToFile relies on that to save the cached tree
    ''' under a new path.
    ''' </summary>
    Public Function getDesignFile() As XDocument
        If IsNothing(m_DesignFile) Then
            m_DesignFile = XDocument.Load(Filename)
        End If
        Return m_DesignFile
    End Function

    ''' <summary>
    ''' Writes the cached design to a path built from its name and ID, then rereads its details and
    ''' updates the database. For example, ID 7 with no name becomes "Design 7" and is saved as
    ''' Design 7 7.kbd in the project's Data\Keyboards folder.
    ''' </summary>
    Public Sub WriteDesignToFile()
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_kbd As XName = ns.GetName("keyboard")

        Dim DesignName As String = getDesignFile().Elements(name_menu).@name
        ' The menu always receives the current ID before saving, even when it already has a name.
        getDesignFile().Elements(name_menu).@id = ID
        ' A missing name attribute yields Nothing, and in Visual Basic Nothing = "" is True, so a
        ' missing name and an empty name both get the default.
        If DesignName = "" Then
            DesignName = String.Format("{0} {1}", Translate.GetScreenText("Design"), ID)
            getDesignFile().Elements(name_menu).@name = DesignName
            ' The @name setter on an element sequence affects only the first keyboard, so only
            ' that keyboard receives the default name.
            getDesignFile().Elements(name_menu).Elements(name_kbd).@name = DesignName
        End If

        Filename = String.Format("{0}{1}\{2} {3}.kbd", ContainingProject.Location, "\Data\Keyboards", DesignName, ID)

        getDesignFile().Save(Filename)
        ' Rereads ID, Name, capability, type and thumbnail from the document just saved, and may
        ' move misplaced border elements.
        GetDetails(getDesignFile())
        ' The State getter may read the change flag back from the database, so the value passed in
        ' reflects the stored design.
        AddUpdateDesignInDatabase(State)
    End Sub

#End Region

#Region "Capability file manipulation"

    ''' <summary>
    ''' Combines the project location, Directory_Cap and the capability file name into the in-memory
    ''' menu capability attribute. Nothing is saved here.
    ''' </summary>
    Private Sub SetCapabilityFileName(ByVal capability As String)
        ' open design file
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        ' set capability file and save
        m_CapabilityFileName = String.Format("{0}{1}\{2}", ContainingProject.Location, Directory_Cap, capability)
        getDesignFile().Elements(name_menu).@capability = m_CapabilityFileName
    End Sub

    ''' <summary>
    ''' Collects keys whose behaviour operation_id is 300 and whose main_text is not empty. Each one
    ''' becomes a dictionary with DID from reference_1, PLU from reference_2 and DBT from the text.
    ''' For example, references 12 and 5 with text Apples give DID 12, PLU 5 and DBT Apples. The
    ''' result is an empty list when nothing matches, and Nothing if any exception is logged.
    ''' </summary>
    Public Function GetProductKeyText() As List(Of Dictionary(Of String, Object))
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_keyboard As XName = ns.GetName("keyboard")
        Dim name_keys As XName = ns.GetName("keys")
        Dim name_key As XName = ns.GetName("key")
        Dim name_prop As XName = ns.GetName("property")
        Dim AddToKeys As Boolean
        Dim LogicSendCommand As String
        Dim Reference1 As String
        Dim LegendText As String
        Dim Keys As New List(Of Dictionary(Of String, Object))

        Try
            Dim KeyboardDesignFile As XDocument = Me.getDesignFile
            Dim ListOfKeyboards As IEnumerable(Of XElement) _
                = (From Key In Me.getDesignFile.Elements(name_menu).Elements(name_keyboard).Elements(name_keys).Elements(name_key) Select Key)

            Reference1 = "" : LogicSendCommand = "" : LegendText = ""
            For Each Key As XElement In ListOfKeyboards
                ' Values are reset for each key so a reference or legend from the previous key
                ' cannot leak into this one.
                Reference1 = "" : LogicSendCommand = "" : LegendText = ""
                AddToKeys = False
                For Each Properties As XElement In Key.Elements(name_prop)
                    If Properties.@type = "behaviour" Then
                        If Properties.@name = "operation_id" And Properties.Value = "300" Then
                            AddToKeys = True
                        ElseIf Properties.@name = "reference_1" Then
                            Reference1 = Properties.Value
                        ElseIf Properties.@name = "reference_2" Then
                            LogicSendCommand = Properties.Value
                        ElseIf Properties.@name = "reference_2" Then
                            LogicSendCommand = Properties.Value
                        ElseIf Properties.@name = "operation_id" And Not Properties.Value = "300" Then
                            AddToKeys = False
                            GoTo nextKey
                        End If
                    End If
                    ' Only non-empty text overwrites LegendText, so an empty main_text that
                    ' appears later does not erase one found earlier.
                    If Properties.@type = "text" AndAlso (Properties.@name = "main_text" And Properties.Value <> "") Then
                        LegendText = Properties.Value
                    End If
                Next
nextKey:
                ' A key needs both operation 300 and some legend text; a key of that operation
                ' with no text is skipped.
                If AddToKeys And Not LegendText = "" Then
                    Dim dic As New Dictionary(Of String, Object)
                    dic.Add("DID", Reference1)
                    dic.Add("PLU", LogicSendCommand)
                    dic.Add("DBT", LegendText)
                    Keys.Add(dic)
                End If
            Next

            Return Keys

        Catch ex As Exception
            m_Logger.Error(ex)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Set the details of an uploaded design (stored in an Xml file)
    ''' </summary>
    Private Sub PopulateUploadedDesign()

        ' The whole pass runs on m_DesignFile as it was loaded by the upload constructor. An
        ' exception outside the inner Try blocks is logged, and any changes made before it stay in
        ' memory.
        Try
            Dim NamespaceName As XNamespace = ""
            Dim name_menu As XName = NamespaceName.GetName("menu")
            Dim name_keyboard As XName = NamespaceName.GetName("keyboard")
            Dim name_properties As XName = NamespaceName.GetName("properties")
            Dim name_property As XName = NamespaceName.GetName("property")
            Dim name_name As XName = NamespaceName.GetName("name")
            Dim name_type As XName = NamespaceName.GetName("type")
            Dim name_keys As XName = NamespaceName.GetName("keys")
            Dim name_key As XName = NamespaceName.GetName("key")

            ' Collects reference_1 values from operation 304 keys across all keyboards. The final
            ' loop uses them to mark keyboards that no such key refers to.
            Dim keysUser As Dictionary(Of String, Boolean) = New Dictionary(Of String, Boolean)()

            ' For each keyboard: set zoom to 100, record which key ids exist, add border colours
            ' and default text, then add missing keys. keyArray has GetKeyCount + 1 entries so ids
            ' can index it directly; for example, a 4 by 5 grid gives 21 entries and valid ids 1
            ' to 20.
            For Each Keyboard As XElement In m_DesignFile.Elements(name_menu).Elements(name_keyboard)
                ' include enough boolean elements to allow for 1 based index value
                Dim keyArray() As Boolean = New Boolean(GetKeyCount(Keyboard)) {}

                ' set the zoom level of the keyboard to 100 percent (overwritten by loadKeyboardDesign if the keyboard was opened)
                Try
                    ' set zoom level to 100 percent
                    Dim zoomProp As XElement = Keyboard.Elements(name_properties).Descendants("property").Where(Function(w) w.@name = "zoom_level").FirstOrDefault
                    ' If the zoom property is absent it is created under the first properties
                    ' element. If there is no properties element, the Add fails; the inner Catch
                    ' logs this and key processing continues.
                    If zoomProp Is Nothing Then
                        Dim propertiesElement As XElement = Keyboard.Descendants("properties").FirstOrDefault
                        Dim element As New XElement(name_property)
                        element.Add(New XAttribute(name_type, "view"))
                        element.Add(New XAttribute(name_name, "zoom_level"))
                        element.Add("100")
                        propertiesElement.Add(element)
                    Else
                        zoomProp.Value = "100"
                    End If
                Catch ex As Exception
                    m_Logger.Error(ex)
                End Try

                For Each Key As XElement In Keyboard.Elements(name_keys).Elements(name_key)
                    Dim OperationCode As String = ""
                    Dim Reference1 As String = ""
                    Dim Reference2 As String = ""
                    ' set the key id
                    Try
                        ' A missing, non-numeric or out-of-range id is logged and skipped here.
                        ' That id stays False, so for XM designs AddMissingKeys may append another
                        ' key with it.
                        keyArray(CInt(Key.@id)) = True
                    Catch ex As Exception
                        m_Logger.Error(ex)
                    End Try


                    ' This becomes True even when the existing main_text is empty; such empty text
                    ' is filled later from sKey instead of a new element being added.
                    Dim hasMainText As Boolean = False
                    For Each Prop As XElement In Key.Elements(name_property)
                        Select Case Prop.@type
                            Case "behaviour"
                                Select Case Prop.@name
                                    Case "operation_id"
                                        OperationCode = Prop.Value
                                    Case "reference_1"
                                        Reference1 = Prop.Value
                                    Case "reference_2"
                                        Reference2 = Prop.Value
                                End Select
                            Case "text"
                                If Prop.@name = "main_text" Then
                                    hasMainText = True
                                End If
                        End Select
                    Next

                    Dim sKey As String = ""
                    Dim newPropElement As XElement = Nothing
                    ' When the operation code maps to no known operation, the key gets no border
                    ' colour and sKey stays empty.
                    Dim operation As KeyboardOperationDetails = KeyboardOperations.GetOperationName(OperationCode)

                    If Not IsNothing(operation) Then
                        ' Border colours for these three operations use the same values as
                        ' SetKeyBorderColoursAfterConversion, so uploaded and converted designs
                        ' match.
                        Select Case operation.OperationID
                            Case 304 'KeyOpPrimary
                                Dim newElement As XElement = New XElement(name_property)
                                newElement.Add(New XAttribute(name_type, "border"))
                                newElement.Add(New XAttribute(name_name, "colour"))
                                newElement.Add("-13447886")  ' dark blue
                                newPropElement = newElement
                            Case 305 'KeyOpSecondary
                                Dim newElement As XElement = New XElement(name_property)
                                newElement.Add(New XAttribute(name_type, "border"))
                                newElement.Add(New XAttribute(name_name, "colour"))
                                newElement.Add("-1120086")  ' red
                                newPropElement = newElement
                            Case 308 'KeyOpsetKeyByPass
                                Dim newElement As XElement = New XElement(name_property)
                                newElement.Add(New XAttribute(name_type, "border"))
                                newElement.Add(New XAttribute(name_name, "colour"))
                                newElement.Add("-12525360")  ' purple
                                newPropElement = newElement
                        End Select

                        ' only add default text if the key has a keytext table
                        If operation.TableName <> "" Then
                            ' Default text is looked up by operation. A failed lookup is logged
                            ' and printed to the console, and sKey then stays empty so the
                            ' operation-name fallback applies.
                            Try
                                Select Case operation.OperationID
                                    ' The key is labelled with the name of the keyboard whose
                                    ' reference equals Reference1. If no keyboard matches,
                                    ' FirstOrDefault gives Nothing.
                                    Case 304
                                        ' set to true so it is found in keytexts table (ie is not free)
                                        If Not keysUser.ContainsKey(Reference1) Then
                                            keysUser.Add(Reference1, True)
                                        Else
                                            keysUser(Reference1) = True
                                        End If
                                        sKey = (From keybs In m_DesignFile.Elements(name_menu).Elements(name_keyboard) Where keybs.@reference = Reference1 Select keybs.@name).FirstOrDefault
                                    ' Only references 0, 1 and 2 get a translated fixed label; any
                                    ' other reference leaves sKey empty.
                                    Case 132
                                        Select Case Reference1
                                            Case "0"
                                                sKey = Translate.GetDataText("Price and Dates")
                                            Case "1"
                                                sKey = Translate.GetDataText("Date 1")
                                            Case "2"
                                                sKey = Translate.GetDataText("Date 2")
                                        End Select
                                    Case 999
                                        sKey = Translate.GetScreenText("Back")
                                    Case Else
                                        ' Other operations read the record value from the
                                        ' operation's table in the project's first database
                                        ' design, keyed by both references.
                                        sKey = ContainingProject.DatabaseDesigns(0).Database.GetTableDataRecordValue(operation.TableName, Reference1, Reference2)
                                End Select
                            Catch ex As Exception
                                m_Logger.Error(ex)
                                Console.WriteLine(ex)
                            End Try
                        End If

                        ' Add operation name to text string
                        If sKey = "" Then
                            ' Nothing = "" is True in Visual Basic, so an unmatched keyboard
                            ' lookup also reaches this fallback. For example, an operation named N
                            ' with two references 4 and 9 becomes "N 4,9", and with one reference
                            ' 4 it becomes "N 4".
                            sKey = operation.OperationName
                            If operation.ReferenceCount = 1 Then
                                ' need not-unicode delimiter in case need to reverse it
                                sKey = sKey + " " + Reference1
                            ElseIf operation.ReferenceCount = 2 Then
                                sKey = String.Concat(sKey, String.Format(" {0},{1}", Reference1, Reference2))
                            End If
                        End If
                    End If

                    ' add new properties element (border colour)
                    If Not newPropElement Is Nothing Then
                        ' The border property goes in front of any contains child so that it stays
                        ' ahead of the nested keys. FixBrokenBorderElement treats a border placed
                        ' straight after contains as misplaced.
                        Dim containsElement As XElement = Key.Elements.Where(Function(w) w.Name = "contains").FirstOrDefault
                        If Not containsElement Is Nothing Then
                            containsElement.AddBeforeSelf(newPropElement)
                        Else
                            Key.Add(newPropElement)
                        End If
                    End If

                    ' add text property if not existing
                    If Not hasMainText Then
                        ' When no main_text exists, one is appended holding sKey, which may be
                        ' empty if no operation matched.
                        Dim newElement As XElement = New XElement(name_property)
                        newElement.Add(New XAttribute(name_type, "text"))
                        newElement.Add(New XAttribute(name_name, "main_text"))
                        newElement.Add(sKey)
                        Key.Add(newElement)
                    Else
                        For Each Prop As XElement In Key.Elements(name_property)
                            ' Only empty main_text values are replaced, so text the user already
                            ' entered is kept.
                            If Prop.@type = "text" AndAlso Prop.@name = "main_text" AndAlso Prop.Value = "" Then
                                Prop.Value = sKey
                            End If
                        Next
                    End If
                Next

                ' add missing keys
                AddMissingKeys(Keyboard, keyArray)
            Next

            ' mark those design which are not from the user
            For Each Keyboard As XElement In m_DesignFile.Elements(name_menu).Elements(name_keyboard)
                ' A keyboard referred to by at least one operation 304 key is marked
                ' unassigned="false"; every other keyboard is marked "true".
                If keysUser.ContainsKey(Keyboard.@reference) Then
                    Keyboard.@unassigned = "false"
                Else
                    Keyboard.@unassigned = "true"
                End If
            Next

        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Returns the highest key id expected, which sizes the existence array. Grid-based types
    ''' multiply the grid rows by columns, fixed-layout types count the keys already present, and
    ''' any other type returns 0, which gives a one-entry array.
    ''' </summary>
    Private Function GetKeyCount(ByVal Keyboard As XElement) As Integer

        Dim rowsKeys As Integer = 0
        Dim cols As Integer = 0
        Dim rows As Integer = 0

        Dim ns As XNamespace = ""
        Dim name_properties As XName = ns.GetName("properties")
        Dim name_property As XName = ns.GetName("property")
        Dim name_keys As XName = ns.GetName("keys")
        Dim name_key As XName = ns.GetName("key")

        Select Case m_KeyboardType

            Case KeyboardTypeEnum.M2SeriesTouch24Key, KeyboardTypeEnum.M2SeriesTouch5Key, _
                 KeyboardTypeEnum.XMMain, KeyboardTypeEnum.XMMoreBar, KeyboardTypeEnum.XMFixed, _
                 KeyboardTypeEnum.XMUserFunctions, KeyboardTypeEnum.XMOperators
                ' Prop.Value is converted to Integer implicitly, so a non-numeric rows or columns
                ' value throws out to PopulateUploadedDesign's outer Catch.
                For Each Prop As XElement In Keyboard.Elements(name_properties).Elements(name_property)
                    If Prop.@type = "grid" And Prop.@name = "rows" Then
                        ' Menu type 62 ignores the stored grid and forces 2 rows by 10 columns,
                        ' writing these values back into the properties, so its count is always
                        ' 20.
                        If m_KeyboardType <> 62 Then
                            rows = Prop.Value
                        Else
                            rows = 2
                            Prop.Value = 2
                        End If
                    ElseIf Prop.@type = "grid" And Prop.@name = "columns" Then
                        If m_KeyboardType <> 62 Then
                            cols = Prop.Value
                        Else
                            cols = 10
                            Prop.Value = 10
                        End If
                    End If
                Next
                ' For example, 3 rows by 8 columns gives 24, so ids 1 to 24 are tracked.
                rowsKeys = rows * cols

            Case KeyboardTypeEnum.MSeries117Keys, KeyboardTypeEnum.MSeries64Keys, KeyboardTypeEnum.MSeriesTK, _
                KeyboardTypeEnum.M2Series117Keys, KeyboardTypeEnum.MSeriesTK2, _
                KeyboardTypeEnum.IM80KeyTK1, KeyboardTypeEnum.IM42Key, KeyboardTypeEnum.IM60Key, _
                KeyboardTypeEnum.IM80KeyTK2, KeyboardTypeEnum.IM80KeyTK1, KeyboardTypeEnum.XSSeries58Key
                ' Here the count equals the number of existing keys, so an id larger than that
                ' count falls outside the array and is logged at the id check.
                rowsKeys = Keyboard.Elements(name_keys).Elements(name_key).Count
        End Select

        Return rowsKeys
    End Function

    ''' <summary>
    ''' Only XM and XS designs are changed; for M and IM scale types nothing matches the Select and
    ''' the keyboard is left as it is.
    ''' </summary>
    Private Sub AddMissingKeys(ByVal Keyboard As XElement, ByVal KeyExists() As Boolean)
        Dim ns As XNamespace = ""
        Dim name_key As XName = ns.GetName("key")
        Dim name_id As XName = ns.GetName("id")
        Dim name_prop As XName = ns.GetName("property")
        Dim name_type As XName = ns.GetName("type")
        Dim name_name As XName = ns.GetName("name")
        Dim name_contains As XName = ns.GetName("contains")

        Dim calculatedScaleType As String = GetCalculatedScaleType()
        Select Case calculatedScaleType
            Case "XM SERIES"
                For Each element As XElement In Keyboard.Elements
                    If element.Name = "keys" Then
                        ' Index 0 exists only to make the array 1-based and is skipped. Every
                        ' unflagged id from 1 to the last index gets an enabled key with operation
                        ' 0, zero references and an empty main_text.
                        For i As Integer = 0 To KeyExists.Count - 1
                            If i > 0 AndAlso Not KeyExists(i) Then
                                element.Add(New XElement(name_key, New XAttribute(name_id, i), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "behaviour"), _
                                                                                           New XAttribute(name_name, "enabled"), _
                                                                                           "true"), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "behaviour"), _
                                                                                           New XAttribute(name_name, "operation_id"), _
                                                                                           "0"), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "behaviour"), _
                                                                                           New XAttribute(name_name, "reference_1"), _
                                                                                           "0"), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "behaviour"), _
                                                                                           New XAttribute(name_name, "reference_2"), _
                                                                                           "0"), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "text"), _
                                                                                           New XAttribute(name_name, "main_text")) _
                                                                                           ))
                            End If
                        Next
                    End If
                Next
            ' XS keyboards always get keys 59 and 60 appended, whatever KeyExists holds. Key 59
            ' carries the logo image with layout 4 and contains a reference to key 60, and
            ' repeated calls append them again.
            Case "XS SERIES"
                For Each element As XElement In Keyboard.Elements
                    If element.Name = "keys" Then
                        element.Add(New XElement(name_key, New XAttribute(name_id, "59"), _
                                                           New XElement(name_prop, New XAttribute(name_type, "appearance"), _
                                                                                   New XAttribute(name_name, "background_image"), _
                                                                                   "XS_Series_Logo.png"), _
                                                           New XElement(name_prop, New XAttribute(name_type, "appearance"), _
                                                                                   New XAttribute(name_name, "layout"), _
                                                                                   "4"), _
                                                           New XElement(name_contains, New XElement(name_key, New XAttribute(name_id, "60")) _
                                                                                        ) _
                                                           ))
                        element.Add(New XElement(name_key, New XAttribute(name_id, "60"), _
                                                                   New XElement(name_prop, New XAttribute(name_type, "text"), _
                                                                                           New XAttribute(name_name, "main_text")) _
                                                                                           ))
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Sets or adds the border colour for operation 304, 305 and 308 keys. An existing border
    ''' colour is overwritten in place, a new one is inserted before any contains element, and keys
    ''' with other operations keep whatever border they have.
    ''' </summary>
    Public Sub SetKeyBorderColoursAfterConversion()

        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_keyboard As XName = ns.GetName("keyboard")
        Dim name_keys As XName = ns.GetName("keys")
        Dim name_key As XName = ns.GetName("key")
        Dim name_prop As XName = ns.GetName("property")
        Dim name_type As XName = ns.GetName("type")
        Dim name_name As XName = ns.GetName("name")

        ' This call makes sure the cache is loaded; the loop below calls getDesignFile again and
        ' receives the same document.
        getDesignFile()
        For Each Keyboard As XElement In getDesignFile.Elements(name_menu).Elements(name_keyboard)
            For Each Key As XElement In Keyboard.Elements(name_keys).Elements(name_key)
                Dim OperationCode As String = ""
                Dim BorderColourElement As XElement = Nothing
                ' If a key has several border colour properties, the last one found is the one
                ' updated.
                For Each Prop As XElement In Key.Elements(name_prop)
                    Select Case Prop.@type
                        Case "behaviour"
                            Select Case Prop.@name
                                Case "operation_id"
                                    OperationCode = Prop.Value
                            End Select
                        Case "border"
                            Select Case Prop.@name
                                Case "colour"
                                    BorderColourElement = Prop
                            End Select
                    End Select
                Next

                ' add property
                Dim newPropElement As XElement = Nothing
                Select Case OperationCode
                    Case "304"   'KeyOpPrimary
                        If BorderColourElement IsNot Nothing Then
                            BorderColourElement.Value = "-13447886"  ' dark blue
                        Else
                            newPropElement = New XElement(name_prop, New XAttribute(name_type, "border"), _
                                                                   New XAttribute(name_name, "colour"), _
                                                                   "-13447886" _
                                                                   )
                        End If
                    Case "305"  'KeyOpSecondary
                        If BorderColourElement IsNot Nothing Then
                            BorderColourElement.Value = "-1120086"  ' red
                        Else
                            newPropElement = New XElement(name_prop, New XAttribute(name_type, "border"), _
                                                                   New XAttribute(name_name, "colour"), _
                                                                   "-1120086" _
                                                                   )
                        End If
                    Case "308"  'KeyOpsetKeyByPass
                        If BorderColourElement IsNot Nothing Then
                            BorderColourElement.Value = "-12525360"  ' purple
                        Else
                            newPropElement = New XElement(name_prop, New XAttribute(name_type, "border"), _
                                                                   New XAttribute(name_name, "colour"), _
                                                                   "-12525360" _
                                                                   )
                        End If
                End Select

                ' add border property element if a new one was created
                If newPropElement IsNot Nothing Then
                    Dim containsElement As XElement = Key.Elements.Where(Function(w) w.Name = "contains").FirstOrDefault
                    If containsElement IsNot Nothing Then
                        containsElement.AddBeforeSelf(newPropElement)
                    Else
                        Key.Add(newPropElement)
                    End If
                End If
            Next
        Next

    End Sub


#End Region

#Region "Set other details into file / collect details from xml file"

    ''' <summary>
    ''' Updates the base Name and the menu name attribute in memory only; Save or WriteDesignToFile
    ''' must be called to persist them.
    ''' </summary>
    Public Sub SetDesignName(ByVal NewName As String)
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")

        ' set new name into details
        Name = NewName
        getDesignFile().Elements(name_menu).@name = Name
    End Sub

    ''' <summary>
    ''' Applies only to menu type 61. Key contents are mirrored across the id range while the ids
    ''' keep their document order. For example, keys A(id 1), B(2) and C(3) become C(1), B(2) and
    ''' A(3).
    ''' </summary>
    Public Sub FlipMoreBarAfterConversion()
        Dim ns As XNamespace = ""
        Dim name_keyboard As XName = ns.GetName("keyboard")
        Dim name_keys As XName = ns.GetName("keys")
        Dim name_key As XName = ns.GetName("key")
        Dim name_menu As XName = ns.GetName("menu")

        Dim designFile As XDocument = getDesignFile()
        ' The type attribute is compared as text, so it must be exactly "61".
        If designFile.Elements(name_menu).@type = "61" Then
            For Each keyboard As XElement In designFile.Elements(name_menu).Elements(name_keyboard)
                ' hold the key id
                Dim keyids As ArrayList = New ArrayList()
                ' hold the element
                Dim keyElements As ArrayList = New ArrayList()
                For Each key As XElement In keyboard.Elements(name_keys).Elements(name_key)
                    keyids.Add(key.@id)
                    keyElements.Add(key)
                Next
                ' reverse the list 
                keyids.Reverse()
                For i = 0 To keyids.Count - 1 Step 1
                    ' Element i takes the id that was at the mirrored position, so the first
                    ' element now carries the last id.
                    CType(keyElements(i), XElement).@id = keyids(i)
                Next
                ' undo the reverse
                keyElements.Reverse()
                ' remove all the keys
                keyboard.Elements(name_keys).Elements(name_key).Remove()
                ' truncate the Keys section and re-add them
                For Each ks As XElement In keyboard.Elements(name_keys)
                    ' The keys were detached above, so they can be added again. All the keys
                    ' collected for this keyboard are appended to each keys element it contains.
                    For Each key As XElement In keyElements
                        ks.Add(key)
                    Next
                Next
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets every existing appearance layout property on the keys to 4. Keys without a layout
    ''' property are not given one.
    ''' </summary>
    Public Sub SetBackgroundImageLayoutAfterConversionTo33()
        Dim designFile As XDocument = getDesignFile()
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_keyboard As XName = ns.GetName("keyboard")
        Dim name_keys As XName = ns.GetName("keys")
        Dim name_key As XName = ns.GetName("key")
        Dim name_prop As XName = ns.GetName("property")

        For Each keyboard As XElement In designFile.Elements(name_menu).Elements(name_keyboard)
            For Each Key As XElement In keyboard.Elements(name_keys).Elements(name_key)
                For Each Property_ As XElement In Key.Elements(name_prop)
                    If Property_.@type = "appearance" And Property_.@name = "layout" Then
                        Property_.Value = 4
                    End If
                Next
            Next
        Next

    End Sub

    ''' <summary>
    ''' Launches the keyboard editor with the project and the design file path, only when the base
    ''' class allows editing.
    ''' </summary>
    Public Overrides Sub Open()
        If AllowEditing() Then
            EditorManager.EditKeyboard(ContainingProject, Filename)
        End If
    End Sub

    ''' <summary>
    ''' Copies the in-memory ID, Name, dynamic keyboard type and capability path into the menu, then
    ''' writes the cached document to Filename. For example, with ID 12 and a menu type not in
    ''' m_MenuTypeKeyboards, every keyboard gets reference="12".
    ''' </summary>
    Public Overrides Sub Save()
        Dim designFile As XDocument = getDesignFile()
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_keyboard As XName = ns.GetName("keyboard")

        designFile.Elements(name_menu).@id = ID
        designFile.Elements(name_menu).@name = Name
        ' DynamicKeyboardType here is the property, so this writes m_DynamicKeyboardType in lower
        ' case, matching the parsing in the constructor.
        designFile.Elements(name_menu).@dynamic_keyboard_type = DynamicKeyboardType.ToString.ToLowerInvariant()
        designFile.Elements(name_menu).@capability = m_CapabilityFileName

        If Not m_MenuTypeKeyboards.Contains(CInt(designFile.Elements(name_menu).@type)) Then
            For Each Keyboard As XElement In designFile.Elements(name_menu).Elements(name_keyboard)
                Keyboard.@reference = ID
            Next
        End If

        designFile.Save(Filename)
    End Sub

    ''' <summary>
    ''' Moves the capability path under the current project location, keeping only its file name.
    ''' For example, a path ending in A.xml becomes the project location followed by
    ''' \Capabilities\Keyboard Designer\A.xml.
    ''' </summary>
    Public Overrides Sub UpdateCapabilityLocations()
        ' update capability file location
        ' open design file
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim designFile As XDocument = getDesignFile() ' open the xml file
        Dim cap As String = designFile.Elements(name_menu).@capability   ' get the current value
        ' set new value based on the current location
        Dim newCap As String = String.Format("{0}\{1}", String.Concat(ContainingProject.Location, Directory_Cap), _
                                              System.IO.Path.GetFileName(cap))
        ' The file is saved and the design flagged AddedOrEdited only when the path actually
        ' changes, so designs that are already correct are not reprocessed.
        If newCap <> cap Then
            ' update capability file location, save file, add to reprocess list
            designFile.Elements(name_menu).@capability = newCap
            designFile.Save(Filename)
            ' set state so it is reprocessed
            State = DesignStateEnum.AddedOrEdited
        End If
        ' save design for later use
        m_CapabilityFileName = newCap
    End Sub

    ''' <summary>
    ''' extract info from the design file
    ''' </summary>
    ''' <remarks>get details set into this object from current design file</remarks>
    Public Overrides Sub GetDetails()
        ' Reads details from the cached document, which may hold unsaved edits, rather than from
        ' disk.
        GetDetails(getDesignFile())
    End Sub

    ''' <summary>
    ''' Loads ID, Name, capability path, keyboard type and thumbnail from the document into this
    ''' object, then runs FixBrokenBorderElement, which may save the file.
    ''' </summary>
    Private Overloads Sub GetDetails(ByVal DesignFile As XDocument)
        ' get the general info: name and id
        ' get the keyboard name and type
        Dim ns As XNamespace = ""
        Dim name_menu As XName = ns.GetName("menu")
        Dim name_keyboard As XName = ns.GetName("keyboard")
        Dim name_image As XName = ns.GetName("thumbnail")
        Dim ThumbnailString As String = ""

        ' A missing id attribute gives Nothing, and Nothing <> "" is False in Visual Basic, so
        ' such a file takes its ID from the first keyboard's reference and has that ID written
        ' back to the menu.
        If DesignFile.Elements(name_menu).@id <> "" Then
            ID = CType(DesignFile.Elements(name_menu).@id, Integer)
        Else
            ID = CType(DesignFile.Elements(name_menu).Elements(name_keyboard).@reference, Integer)
            DesignFile.Elements(name_menu).@id = ID
        End If
        Name = DesignFile.Elements(name_menu).@name
        ' The stored capability path is passed through MXDatabase.fixCapFileLocations together
        ' with the project location before it is kept.
        m_CapabilityFileName = MXDatabase.fixCapFileLocations(DesignFile.Elements(name_menu).@capability, ContainingProject.Location)
        m_KeyboardType = CType(Convert.ToInt32(DesignFile.Elements(name_menu).@type), KeyboardTypeEnum)

        ' get the thumbnail in the xml file
        ThumbnailString = DesignFile.Elements(name_menu).Elements(name_keyboard).Elements(name_image).Value
        ' The thumbnail is Base64 text. Invalid text makes Convert.FromBase64CharArray throw out
        ' of GetDetails, because there is no Catch here.
        If ThumbnailString <> "" Then
            ' create a bitmap object from the string
            Dim stringBytes(ThumbnailString.Length - 1) As Byte
            stringBytes = Convert.FromBase64CharArray(ThumbnailString, 0, ThumbnailString.Length)

            ' stream the thumbnail back into a bitmap object
            Dim stream As New MemoryStream(stringBytes)
            ' The MemoryStream is not disposed; GDI+ images created from a stream need that stream
            ' to stay open while the image is in use.
            Thumbnail = Bitmap.FromStream(stream)
        Else
            ' Designs without a thumbnail show the Help2 resource image.
            Thumbnail = My.Resources.Help2
        End If

        FixBrokenBorderElement(DesignFile)

    End Sub

    Private Sub FixBrokenBorderElement(DesignFile As XDocument)
        ' Analyst Designer was updated (2.0.5) to incorrectly save the border-colour element as a sibling of the keyboard-key instead of keyboard-key-property.
        ' This created an orphaned border element. Need to move it into the correct location.
        Dim saved As Boolean = False
        Try
            Dim ns As XNamespace = ""
            Dim name_menu As XName = ns.GetName("menu")
            Dim name_keyboard As XName = ns.GetName("keyboard")
            Dim name_keys As XName = ns.GetName("keys")
            Dim name_key As XName = ns.GetName("key")
            Dim name_prop As XName = ns.GetName("property")

            For Each Keyboard As XElement In DesignFile.Elements(name_menu).Elements(name_keyboard)
                For Each Key As XElement In Keyboard.Elements(name_keys).Elements(name_key)
                    Dim borderColourElement As XElement = Nothing
                    For Each Prop As XElement In Key.Elements(name_prop)
                        Select Case Prop.@type
                            Case "border"
                                Select Case Prop.@name
                                    Case "colour"
                                        borderColourElement = Prop
                                End Select
                        End Select
                    Next
                    ' Only the last border colour property found in each key is checked.
                    If borderColourElement IsNot Nothing Then
                        ' we should have found one inside a containers element - modify it so it is inside the key element
                        Dim containsElement As XElement = Key.Elements.Where(Function(w) w.Name = "contains").FirstOrDefault
                        If containsElement IsNot Nothing Then
                            ' The border counts as misplaced only when its previous sibling is the
                            ' contains element. It is then detached and reinserted just before
                            ' contains, so it sits among the key's properties.
                            If borderColourElement.PreviousNode Is containsElement Then
                                ' the element is broken - fix it
                                borderColourElement.Remove()
                                containsElement.AddBeforeSelf(borderColourElement)
                                saved = True
                            End If
                        End If
                    End If
                Next
            Next
            ' The file is written only when at least one border was moved, so opening a correct
            ' design does not touch the file.
            If saved Then
                ' some modifications were made to the design - save it to disk
                DesignFile.Save(Filename)
            End If
        Catch ex As Exception
            m_Logger.Error(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Updates the design row, and unless the design is deleted, its keyboard list, in the
    ''' project's first database design. It does nothing when there is no project, no database
    ''' design or no database.
    ''' </summary>
    Friend Overrides Sub AddUpdateDesignInDatabase(ByVal ChangeFlag As Integer)
        ' update [Designs] and Keyboards tables in database
        If (ContainingProject IsNot Nothing AndAlso ContainingProject.DatabaseDesigns.Count > 0 AndAlso _
            ContainingProject.DatabaseDesigns(0).Database IsNot Nothing) Then
            ' When the project is not open, the requested flag is replaced by Unchanged before it
            ' reaches the database.
            If Not ContainingProject.IsOpen Then
                ' do not change if changes are marked as added or deleted
                ChangeFlag = DesignStateEnum.Unchanged
            End If

            If Type = ICapabilityFile.CapabilityType.Keyboard Or Type = ICapabilityFile.CapabilityType.Keyboard_Definition_File Then
                Dim ns As XNamespace = ""
                Dim name_menu As XName = ns.GetName("menu")
                Dim name_kbd As XName = ns.GetName("keyboard")

                ' AddUpdateDesign receives the menu type code and the file name without its
                ' folder; the state it returns becomes this object's state through SetState.
                SetState(ContainingProject.DatabaseDesigns(0).Database.AddUpdateDesign(Type, ID, Convert.ToInt32(getDesignFile().Elements(name_menu).@type), Name, _
                    System.IO.Path.GetFileName(Filename), ChangeFlag, ContainingProject.IsLoading))

                If (State <> DesignStateEnum.Deleted) Then
                    ' update keyboards in Designs table
                    Dim currentKeyboards As Dictionary(Of Integer, String) = New Dictionary(Of Integer, String)
                    For Each Keyboard As XElement In getDesignFile().Elements(name_menu).Elements(name_kbd)
                        ' Keyboard references are the dictionary keys, so two keyboards with the
                        ' same reference make Add throw an ArgumentException, which is not caught
                        ' here.
                        currentKeyboards.Add(CType(Keyboard.@reference, Integer), Keyboard.@name)
                    Next
                    ContainingProject.DatabaseDesigns(0).Database.AddKeyboardsForDesign(ID, currentKeyboards)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Maps the keyboard type to a family name in upper case. AddMissingKeys compares the result
    ''' with "XM SERIES" and "XS SERIES". Types not listed fall back to the stored scale alias.
    ''' </summary>
    Public Function GetCalculatedScaleType() As String
        Dim ScaleType As String
        Select Case m_KeyboardType
            Case KeyboardTypeEnum.MSeries117Keys, KeyboardTypeEnum.MSeries64Keys, KeyboardTypeEnum.MSeriesTK, KeyboardTypeEnum.M2Series117Keys, KeyboardTypeEnum.M2Series65Keys, KeyboardTypeEnum.M2SeriesTouch24Key, KeyboardTypeEnum.M2SeriesTouch5Key, KeyboardTypeEnum.MSeriesTK2
                ScaleType = "M SERIES"
            Case KeyboardTypeEnum.IM42Key, KeyboardTypeEnum.IM60Key, KeyboardTypeEnum.IM80KeyTK1, KeyboardTypeEnum.IM80KeyTK2
                ScaleType = "IM SERIES"
            Case KeyboardTypeEnum.XSSeries58Key
                ScaleType = "XS SERIES"
            Case KeyboardTypeEnum.XMMain, KeyboardTypeEnum.XMPayment, KeyboardTypeEnum.XMMoreBar, KeyboardTypeEnum.XMFixed, KeyboardTypeEnum.XMUserFunctions, KeyboardTypeEnum.XMOperators
                ScaleType = "XM SERIES"
            Case Else
                ScaleType = m_ScaleType
        End Select
        Return ScaleType.ToUpperInvariant
    End Function

    ''' <summary>
    ''' Change the scale designs file references from capabilities
    ''' </summary>
    ''' <param name="ScaleType">Type of scale: XS, IM, M etc</param>
    ''' <param name="Version">Major version of scale type: 01, 02, 03, 05 etc</param>
    ''' <param name="NewCapFile">Filename of the capability file used to store the design</param>
    ''' <param name="ConversionProblems">List of conversion problems as string for each file type</param>
    Public Sub TruncateKeyboardReferences(ByVal ScaleType As String, ByVal Version As String, ByVal NewCapFile As String, _
                                          ByVal ConversionProblems As Dictionary(Of String, List(Of String)))
        ' Does nothing when the capability file does not exist. Otherwise it reads the keyboard
        ' limit from the scale's max_refs attribute, defaulting to 100, removes keyboards past the
        ' limit and saves the design.
        If File.Exists(NewCapFile) Then
            Dim NewCapDesignFile As XDocument = XDocument.Load(NewCapFile)
            Dim ns As XNamespace = ""
            Dim name_scale As XName = ns.GetName("scale")
            Dim name_menu As XName = ns.GetName("menu")
            Dim name_keyboard As XName = ns.GetName("keyboard")

            ' Get the maximum number of keys from the Keyboard capability file
            Dim MaxKeyboards As Integer = 100
            If NewCapDesignFile.Elements(name_scale).@max_refs IsNot Nothing Then
                MaxKeyboards = CInt(NewCapDesignFile.Elements(name_scale).@max_refs)
            End If

            ' Remove the Keyboards that have been added over the top of the maximum number of Keyboards
            Dim excessKeyboards As New List(Of XElement)
            Dim design As XDocument = getDesignFile()
            Dim count As Integer = 0
            ' Keyboards are counted in document order, so the ones removed are the last in the
            ' file.
            For Each Keyboard As XElement In design.Elements(name_menu).Elements(name_keyboard)
                count += 1
                ' Excess keyboards are collected first and removed after the loop, because
                ' removing elements while Elements is being enumerated would disturb the
                ' iteration.
                If (count >= MaxKeyboards) Then
                    excessKeyboards.Add(Keyboard)
                End If
            Next
            If (excessKeyboards.Count > 0) Then
                ' One message is added to the Keyboard problem list however many keyboards are
                ' removed.
                ConversionBase.getErrorListForTable(ConversionProblems, "Keyboard").Add("Some keyboards have been removed because they exceed the maximum allowed")
            End If
            For Each excessKeyboard In excessKeyboards
                excessKeyboard.Remove()
            Next
            ' Save also rewrites id, name, dynamic type, capability and the keyboard references
            ' before writing the file.
            Save()
        End If
    End Sub

    Private Shared Function ConvertDotVersionToNumberVersion(ByVal DotVersion As String) As Integer
        Dim VersionString() As String = DotVersion.Split(CChar("."))
        ConvertDotVersionToNumberVersion = 0
        If VersionString.Count = 4 Then
            ConvertDotVersionToNumberVersion += VersionString(0) * 1000000
            ConvertDotVersionToNumberVersion += VersionString(1) * 10000
            ConvertDotVersionToNumberVersion += VersionString(2) * 100
            ConvertDotVersionToNumberVersion += VersionString(3)
        End If
    End Function

#End Region

#Region "Properties"
    Public Property CapabilityFileName() As String
        Get
            Return m_CapabilityFileName
        End Get
        Set(ByVal Value As String)
            m_CapabilityFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Set by the upload constructor and by GetDetails from the menu's type attribute.
    ''' </summary>
    Public ReadOnly Property KeyboardType As KeyboardTypeEnum
        Get
            Return m_KeyboardType
        End Get
    End Property


    ''' <summary>
    ''' Setting this value writes the design to disk straight away through Save and then rereads its
    ''' details.
    ''' </summary>
    Public Property DynamicKeyboardType() As DynamicKeyboardType
        Get
            Return m_DynamicKeyboardType
        End Get
        Set(ByVal Value As DynamicKeyboardType)
            m_DynamicKeyboardType = Value
            ' Save must run before GetDetails so that the details are reread from a document that
            ' already holds the new type.
            Save()
            GetDetails()
        End Set
    End Property

    ''' <summary>
    ''' The getter starts from the base state and is overridden by the _CF column of the keyboard
    ''' design table row whose KID equals ID. The setter changes only the base value, so a stored
    ''' row still wins on the next read.
    ''' </summary>
    Public Overrides Property State As DesignStateEnum
        Get
            State = MyBase.State
            ' get it from the DB for keyboards
            If ContainingProject IsNot Nothing Then
                Dim DesignsTable As MXTable = ContainingProject.Database.GetKeyboardDesignTable
                If (DesignsTable IsNot Nothing) Then
                    Dim searchConditions As New Dictionary(Of String, String)
                    searchConditions.Add(DesignsTable.GetColumnLongName("KID"), ID)
                    Dim row As DataRow = DesignsTable.FindRow(searchConditions)
                    If (row IsNot Nothing) Then
                        ' The stored change flag is cast directly to DesignStateEnum, so the
                        ' database column must hold one of its values.
                        State = CType(row("_CF"), DesignStateEnum)
                    End If
                End If
            End If
        End Get
        Set(ByVal Value As DesignStateEnum)
            MyBase.State = Value
        End Set
    End Property
#End Region

End Class
