' Opens, focuses and closes the tool's editor windows, launches modal data dialogs and starts or
' stops remote control sessions. Each docked editor lives in one shared WithEvents field and is
' shown as a document in a single DockPanel, so SetParentDock must run before any of them is shown
' or closed. Opening reuses a live form or replaces a stale one. Closing goes through CloseEditor
' and CloseForm, and FormClosed handlers clear the keyboard and label designer fields.
' Design-saved events mark the project's matching design as edited and are raised again as
' KeyboardChanged or LabelChanged, and a saved trace scheme is turned into a label design XML
' file.
Imports log4net
Imports System.IO
Imports System.Windows.Forms
Imports System.Reflection
Imports RUA_Interface
Imports Database_Editor
Imports Database
Imports LabelDesigner
Imports LabelDesigner.UI
Imports KeyboardDesigner
Imports System.Xml.Linq
Imports Localisation
Imports GalleNix

''' <summary>
''' Every member is Shared, so the class holds a single set of editor instances for the whole
''' application.
''' </summary>
Public Class EditorManager
    ''' <summary>
    ''' Lower-case process names of the two remote control drivers. AreRemoteControlSessionsActive
    ''' and StopAllRemoteControlSessions compare them against each running process name after
    ''' lower-casing that name.
    ''' </summary>
    Private Const STR_M_REMOTE_CONTROL_DRIVER_NAME = "dalsaria"
    Private Const STR_XTRA_REMOTE_CONTROL_DRIVER_NAME = "tvnviewer"


    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(EditorManager))
    ''' <summary>
    ''' Host for every docked editor, set by SetParentDock. Every open, focus and close path below
    ''' dereferences it.
    ''' </summary>
    Private Shared m_ParentDock As WeifenLuo.WinFormsUI.Docking.DockPanel
    ''' <summary>
    ''' Shared new-design dialog. CreateKeyboard, CreateLabel and GenerateBaseTraceLabel each
    ''' dispose the previous one and build a fresh one, then read its chosen ID, file name, printer
    ''' and stationery after ShowDialog returns.
    ''' </summary>
    Private Shared FormDesignName As DialogNewDesign

    ''' <summary>
    ''' One field per docked editor kind, where Nothing means there is no instance, and the open
    ''' methods keep at most one of each. WithEvents lets the Handles clauses below attach to
    ''' whatever form the field currently holds.
    ''' </summary>
    Private Shared WithEvents DBE As FormDatabaseEditor
    Private Shared WithEvents MM As FormMediaEditor
    Private Shared WithEvents PE As FormProductEditor
    Private Shared WithEvents TSE As FormTraceSchemeEditor
    Private Shared WithEvents SE As FormSecurityEditor
    Private Shared WithEvents OE As FormOperatorEditor
    Private Shared WithEvents KDE As FormKeyboardDesigner
    ''' <summary>
    ''' KeyboardChanged and LabelChanged are raised after the matching designer saves, carrying the
    ''' saved path with doubled backslashes collapsed.
    ''' </summary>
    Public Shared Event KeyboardChanged(ByVal FileName As String)
    Private Shared WithEvents LDE As LabelDesigner.LabelDesignerForm
    Public Shared Event LabelChanged(ByVal FileName As String)
    ''' <summary>
    ''' Remote control driver assembly and its interface type, loaded by InitialiseRemoteControl.
    ''' While RCDI_Type is Nothing, StartRemoteControl loads them again before starting a session.
    ''' </summary>
    Private Shared RCDI As [Assembly]
    Private Shared RCDI_Type As Type
    ''' <summary>
    ''' Design managers for labels and for keyboards: the same form type, opened with a different
    ''' capability type.
    ''' </summary>
    Private Shared LDM As FormDesignManagement
    Private Shared KDM As FormDesignManagement
    Private Shared RD As FormReportCentre

    ''' <summary>
    ''' Matches the signature of CloseEditor, so that CloseEditor can be re-invoked on the editor's
    ''' UI thread through Control.Invoke.
    ''' </summary>
    Private Delegate Function ClosedEditor_CallBack(ByVal Editor As Form) As Boolean
    ''' <summary>
    ''' Closes all the open editors
    ''' </summary>
    Public Shared Function CloseOpenEditors() As Boolean
        ' Editors are closed one at a time in a fixed order. The first one that stays open ends
        ' the sequence with False, and later editors are not tried. For example, if the product
        ' editor stays open, the trace scheme, security and all later editors are left untouched.
        Try

            If CloseEditor(DBE) = False Then
                Return False
            End If

            If CloseEditor(PE) = False Then
                Return False
            End If

            If CloseEditor(TSE) = False Then
                Return False
            End If

            If CloseEditor(SE) = False Then
                Return False
            End If

            If CloseEditor(OE) = False Then
                Return False
            End If

            ' A keyboard or label designer that has already been disposed raises
            ' ObjectDisposedException. It is logged, and closing carries on with the next editor.
            Try

                If CloseEditor(KDE) = False Then
                    Return False
                End If

            Catch ex As ObjectDisposedException
                m_Logger.Error(ex)
            End Try

            Try

                If CloseEditor(LDE) = False Then
                    Return False
                End If

            Catch ex As ObjectDisposedException
                m_Logger.Error(ex)
            End Try

            ' Media editor
            If CloseEditor(MM) = False Then
                Return False
            End If
            ' Report designer
            If CloseEditor(RD) = False Then
                Return False
            End If

            'ED-680
            If CloseEditor(LDM) = False Then
                Return False
            End If

            If CloseEditor(KDM) = False Then
                Return False
            End If

            'Updating a project for a newer version of MX causes the Remote control driver to not release its Lock on the assembly.
            If IsNothing(RCDI_Type) = False Then
                ' Stopping the sessions and clearing the type makes the next StartRemoteControl
                ' reload the driver through InitialiseRemoteControl.
                StopAllRemoteControlSessions()
                RCDI_Type = Nothing
            End If

            Return True


        Catch ex As Exception
            ' An unexpected exception is shown to the user and the function ends without a Return,
            ' so it yields False, the Boolean default.
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Function

    ''' <summary>
    ''' Editors shown before a later call stay in the old dock, out of reach of the Contains and
    ''' IndexOf lookups made on the new one.
    ''' </summary>
    Public Shared Sub SetParentDock(ByVal ParentDock As WeifenLuo.WinFormsUI.Docking.DockPanel)
        m_ParentDock = ParentDock
        ' DockPanelSuite shows nothing until a theme is set; no theme package is served (stand-in).
        m_ParentDock.Theme = New DockPanelTheme.MinimalTheme()
    End Sub
    ''' <summary>
    ''' Returns True when the editor is Nothing or is no longer in the dock after the close attempt,
    ''' and False when it is still docked. CloseOpenEditors treats False as a reason to stop.
    ''' </summary>
    Private Shared Function CloseEditor(ByVal Editor As Form) As Boolean

        Dim result As Boolean = True
        ' Check to see if leak exists, ie still in memory
        If Not IsNothing(Editor) Then

            ' When called from another thread, the call is marshalled back to the UI thread and
            ' returns that result.
            ' A closed editor has no handle to marshal to (Mono's InvokeRequired is True for it from another thread).
            If Editor.InvokeRequired AndAlso Editor.IsHandleCreated Then
                Dim delg As New ClosedEditor_CallBack(AddressOf CloseEditor)
                ' Invoke returns Object; the Boolean from the call made on the UI thread becomes
                ' the result.
                result = Editor.Invoke(delg, New Object() {Editor})

            Else

                ' A docked editor is first brought to its tab, so anything it shows while closing
                ' appears in front. It is then closed through CloseForm for the Mono behaviour
                ' described there.
                If m_ParentDock.Contains(Editor) Then
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(Editor)).DockHandler.Show()
                    CloseForm(Editor)
                End If

                If Not IsNothing(Editor) Then
                    ' If the editor is still docked after CloseForm, the close did not take place,
                    ' for example because the form cancelled its own closing, and False is
                    ' returned at once.
                    If m_ParentDock.Contains(Editor) Then
                        Return False
                    Else
                        ' An editor that is not in the dock, either because it was never docked or
                        ' because the close above removed it, still gets a plain Close.
                        Editor.Close()
                        Editor = Nothing

                        result = True
                    End If
                Else
                    Editor = Nothing

                End If

            End If

        Else
            result = True
        End If

        Return result
    End Function

#Region "Edit Database"

    ''' <summary>
    ''' The same open-or-focus pattern as the other docked editors. A reference to a form that
    ''' IsFormOpen reports as closed is closed and dropped. An open form is brought to its tab and
    ''' the method returns. Only when no editor remains is a new one created and docked as a
    ''' document.
    ''' </summary>
    Public Shared Sub EditDatbase()

        Try

            If Not IsNothing(DBE) Then
                If Globals.IsFormOpen(DBE) = False Then
                    DBE.Close()
                    DBE = Nothing
                Else
                    ' Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(DBE)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(DBE) Then
                DBE = New FormDatabaseEditor
                DBE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            ' Clearing the field after any failure lets the next call build a fresh editor instead
            ' of trying to focus a broken one.
            DBE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

#End Region

#Region "Edit Media"
    Public Shared Sub EditMedia(ByVal MediaLocation As String)

        Try

            If Not IsNothing(MM) Then
                If Globals.IsFormOpen(MM) = False Then
                    MM.Close()
                    MM = Nothing
                Else
                    ' Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(MM)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(MM) Then
                ' MediaLocation and the first database design's scale type are used only when the
                ' editor is created. When an editor is already open it is just focused, and a
                ' different MediaLocation is not applied.
                MM = New FormMediaEditor(MediaLocation, New MXIDriverInterface, MXTool.Globals.CurrentProject.DatabaseDesigns(0).Database.ScaleType)
                MM.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            MM = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

#End Region

    Public Shared Sub ReportDesigner()
        Try
            If Not IsNothing(RD) Then
                If Globals.IsFormOpen(RD) = False Then
                    RD.Close()
                    RD = Nothing
                Else
                    ' Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(RD)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(RD) Then
                RD = New FormReportCentre
                ' The report centre asks for communications through this event, which
                ' Globals.DoCommunications handles.
                AddHandler RD.DoCommunications, AddressOf Globals.DoCommunications
                RD.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As GalleNix.InvalidLicenseException
            ' A licensing failure is logged at debug level only, with no dialog, and RD is not
            ' cleared on this path.
            m_Logger.Debug(ex)
        Catch ex As Exception
            RD = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try


    End Sub

#Region "Edit Products"

    Public Shared Sub EditProducts()

        Try

            If Not IsNothing(PE) Then
                If Globals.IsFormOpen(PE) = False Then
                    PE.Close()
                    PE = Nothing
                Else
                    'Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(PE)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(PE) Then
                ' The product editor is told from the application settings whether database
                ' customisations are allowed.
                PE = New FormProductEditor(MXSettings.App_AllowDatabaseCustomisations)
                PE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            PE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Private Shared Sub PE_ProductDynamicDataChanged(sender As Object, e As EventArgs) Handles PE.ProductDynamicDataChanged
        Try
            ' Product dynamic data feeds the first database design's generated table data, so that
            ' data is rebuilt whenever the product editor reports a change.
            CurrentProject.DatabaseDesigns(0).GenerateTableData()

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Launches the Trace Scheme Editor
    ''' </summary>
    Public Shared Sub EditTraceSchemes()

        Try

            If Not IsNothing(TSE) Then
                If Globals.IsFormOpen(TSE) = False Then
                    TSE.Close()
                    TSE = Nothing
                Else
                    'Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(TSE)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(TSE) Then
                TSE = New FormTraceSchemeEditor
                TSE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)

            End If

        Catch ex As Exception
            TSE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)

        End Try
    End Sub

    ''' <summary>
    ''' Builds or rebuilds an embeddable trace label from the saved scheme. Each Attributes key is
    ''' split on Chr(29), the ASCII group separator: the combined layout uses part 0, and the
    ''' separate layout uses parts 1 and 2. The value pair gives the data field's type and DSR.
    ''' LabelDesignID receives the saved label's id, and Complete is set in Finally, so the caller
    ''' sees True after success, cancel or failure alike.
    ''' </summary>
    Private Shared Sub TSE_SchemeSaved(Attributes As Dictionary(Of String, KeyValuePair(Of Integer, String)), ByRef LabelDesignID As Integer, ByRef Complete As Boolean, Combined As Boolean) Handles TSE.SchemeSaved
        Try
            Dim xDoc As XDocument = Nothing
            Dim DesignName As String = ""

            ' An ID of 0 means no label is linked yet, so the lookup is skipped and a new base
            ' label is generated instead.
            If LabelDesignID <> 0 Then
                For Each labelDesign As LabelDesignFile In CurrentProject.LabelDesigns
                    ' Only the first matching design not marked deleted is reused. Its zoom and
                    ' scroll are reset, and its fields are removed so the attributes are laid out
                    ' from scratch.
                    If labelDesign.ID = LabelDesignID And labelDesign.State <> DesignFileBase.DesignStateEnum.Deleted Then
                        xDoc = XDocument.Load(labelDesign.Filename)

                        xDoc.<SCALE_LABEL>.@zoom = "100"
                        xDoc.<SCALE_LABEL>.@hscroll = "0"
                        xDoc.<SCALE_LABEL>.@vscroll = "0"

                        ' RemoveAll clears both the child fields and any attributes of FIELDS, and
                        ' the thumbnail is emptied along with them.
                        xDoc.Root.Element("FIELDS").RemoveAll()
                        xDoc.<SCALE_LABEL>.<thumbnail>.Value = ""

                        DesignName = labelDesign.Filename
                        Exit For
                    End If
                Next
            End If

            ' With no reusable design the user is asked for a new one. Cancelling the dialog
            ' returns Nothing and the method exits, with Complete still set by Finally.
            If xDoc Is Nothing Then
                xDoc = GenerateBaseTraceLabel(LabelDesignID, DesignName)

                If xDoc Is Nothing Then
                    Exit Sub
                End If
            End If

            ' Stationery sizes are read back as integers in the label's scaled units. A label
            ' generated with roll width 60 and margins of 2 holds 6000 and 200 here.
            Dim PrimaryY As Integer = xDoc.<SCALE_LABEL>.<STATIONERY>.<LABEL_HEIGHT>.Value
            Dim PrimaryX As Integer = xDoc.<SCALE_LABEL>.<STATIONERY>.<ROLL_WIDTH>.Value
            Dim OffSetX As Integer = xDoc.<SCALE_LABEL>.<STATIONERY>.<MARGIN_LEFT>.Value
            Dim OffSetRightX As Integer = xDoc.<SCALE_LABEL>.<STATIONERY>.<MARGIN_RIGHT>.Value

            Dim Zoom As Integer = 100

            Dim MiddleX As Integer

            ' Worked example with PrimaryX 6000 and both margins 200. Combined gives
            ' 6000-200-200-200 = 5400, the width of each single field. Separate gives
            ' (6000-400)/2-400 = 2400, the width of both the name column and the value column.
            If Combined = True Then
                MiddleX = (PrimaryX - OffSetX - OffSetRightX - 200) ' For right align the data
            Else
                MiddleX = (PrimaryX - OffSetX - OffSetRightX) / 2 - 400
            End If

            'For Pre higher levels the trace attribute table was fixed at 10 items
            Dim Y As Integer
            If CurrentProject.Version.Replace(".", "") < 3100 Then
                Y = Attributes.Count * 300
            Else
                Y = PrimaryY
            End If


            'Add the attributes and data
            For i As Integer = 0 To Attributes.Count - 1
                ' ElementAt walks the dictionary in its enumeration order, which sets the
                ' top-to-bottom order of the rows.
                Dim Entry As KeyValuePair(Of String, KeyValuePair(Of Integer, String)) = Attributes.ElementAt(i)

                If Combined Then
                    ' The combined layout puts one field per row, from X 100 across a width of
                    ' MiddleX, holding the attribute's own type and DSR.
                    Zoom = 100
                    xDoc.Root.Element("FIELDS").Add(GetCombinedTraceField(Entry, Y, Zoom, MiddleX, False, False))
                Else
                    ' Zoom is only a working X position here: 100 for the name, MiddleX+100 for
                    ' the separator and MiddleX+300 for the value. With MiddleX 2400 a row spans
                    ' 100-2500 for the name, 2500-2700 for the separator and 2700-5100 for the
                    ' value.
                    Zoom = 100
                    'First add the Non Visible Attribute Name
                    xDoc.Root.Element("FIELDS").Add(GetTraceField(402, Entry.Key.Split(Chr(29))(1), Y, Zoom, MiddleX, True, False, False))

                    Zoom = MiddleX + 100
                    ' The separator has type 251, uses part 2 of the key as its DSR and has a
                    ' fixed width of 200. IsSeparator gives it the " : " description.
                    xDoc.Root.Element("FIELDS").Add(GetTraceField(251, Entry.Key.Split(Chr(29))(2), Y, Zoom, 200, True, False, True))

                    'Now the DSR
                    Zoom = MiddleX + (1 * 200) + 100
                    xDoc.Root.Element("FIELDS").Add(GetTraceField(Entry.Value.Key, Entry.Value.Value, Y, Zoom, MiddleX, False, False, False))
                End If


                ' Each row is 300 high, since every field's Y2 is Y1-300, so the next row sits
                ' directly below it.
                Y = Y - 300
            Next

            ' Save file
            xDoc.Save(DesignName)
            ' The file is saved either to the reused design's path or to the name chosen in the
            ' new-design dialog. label_id is then read back, so a newly created label's id reaches
            ' the caller through the ByRef parameter.
            LabelDesignID = CInt(xDoc.<SCALE_LABEL>.@label_id)

            ' The project reloads its label list from the saved file before the user is offered to
            ' open it in the label designer.
            CurrentProject.RefreshLabels(DesignName)

            If GalleNix.ABMessageBox.Show("Would you like to open the embeddable trace label design?", "Confirm", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                EditLabel(CurrentProject, DesignName)
            End If

        Catch ex As Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            Complete = True
        End Try
    End Sub

    ''' <summary>
    ''' Asks for a new label design and builds its skeleton XML in memory without saving it. Returns
    ''' Nothing unless the dialog returns OK. Otherwise DesignFileName receives the chosen file
    ''' name, and the document holds the chosen stationery and printer scaled by 100, one section
    ''' covering the printable area and an empty FIELDS element for the caller to fill.
    ''' </summary>
    Private Shared Function GenerateBaseTraceLabel(ByRef LabelDesignID As Integer, ByRef DesignFileName As String) As XDocument

        'Local variables--------------
        Dim designId As Integer
        Dim designFile As String

        If FormDesignName IsNot Nothing Then FormDesignName.Dispose()
        FormDesignName = New DialogNewDesign

        FormDesignName.ShowInTaskbar = False
        FormDesignName.Text = Translate.GetScreenText("Create Embeddable Trace Label")


        ' The current LabelDesignID is passed to the dialog together with the create-new action
        ' and the label capability type.
        Dim DR As DialogResult = FormDesignName.ShowDialog(CurrentProject, Globals.GetMainForm, ICapabilityFile.CapabilityType.Label, DialogNewDesign.ActionEnum.CreateNew, LabelDesignID, "", "", "", Nothing, Nothing)

        If DR <> DialogResult.OK Then
            Return Nothing
        End If

        designId = FormDesignName.ID
        ' The scale capability recorded in the label is always the project's first label
        ' capability.
        designFile = CurrentProject.LabelCapabilities(0).Filename

        ' Printer and stationery definitions are read from fixed folders under the project
        ' location. CreateLabel, EditLabel and LaunchStationeryEditor use the same Stationery.xml
        ' path.
        Dim printer As Printer = New GalleNix.Printer(String.Format("{0}\{1}", CurrentProject.Location, "\Capabilities\Label Designer\Printers"))
        Dim stationery As Stationery = New Stationery(String.Format("{0}\{1}\Stationery.xml", CurrentProject.Location, "\Data\Labels\Stationery"))

        ' The printer is matched on its full file name ignoring case, and the stationery on its
        ' exact name. The first match of each is used.
        Dim printerItem As PrinterItem = printer.PrinterItems.Where(Function(p)
                                                                    Return p.FullFilename.ToLowerInvariant = FormDesignName.PrinterType.ToLowerInvariant
                                                                End Function).
                                                        Select(Function(p)
                                                                   Return p
                                                               End Function).FirstOrDefault

        Dim stationeryItem As StationeryItem = stationery.StationeryItems.Where(Function(s)
                                                                                    Return s.Name = FormDesignName.StationeryItem
                                                                                End Function).
            Select(Function(s)
                       Return s
                   End Function).FirstOrDefault


        DesignFileName = FormDesignName.DesignFileName

        ' Every size in the XML below is multiplied by 100. So RollWidth 60 with both margins 2
        ' gives ROLL_WIDTH 6000 and a section (60-2-2)*100 = 5600 wide, with y2 equal to the label
        ' height times 100.
        Dim label As New XDocument(New XDeclaration("1.0", "utf-8", Nothing))


        'SCALE_LABEL
        label.Add(<SCALE_LABEL name=<%= FormDesignName.DesignName %> units="0.1 mm" receipt_design="false" scale_cap_file=<%= designFile %> printer_cap_file=<%= FormDesignName.PrinterType %> valid_label="true" label_id=<%= designId %> trace_image="" zoom="100" hscroll="0" vscroll="0">
                      <STATIONERY continous="false" name=<%= stationeryItem.Name %>>
                          <ROLL_WIDTH><%= stationeryItem.RollWidth * 100 %></ROLL_WIDTH>
                          <LABEL_HEIGHT><%= stationeryItem.LabelHeight * 100 %></LABEL_HEIGHT>
                          <MARGIN_LEFT><%= stationeryItem.MarginLeft * 100 %></MARGIN_LEFT>
                          <MARGIN_RIGHT><%= stationeryItem.MarginRight * 100 %></MARGIN_RIGHT>
                          <GAP><%= stationeryItem.Gap * 100 %></GAP>
                          <IMAGE></IMAGE>
                      </STATIONERY>
                      <PRINTER>
                          <PNPA><%= printerItem.Deadspace1 * 100 %></PNPA>
                          <PSNPA><%= printerItem.Deadspace2 * 100 %></PSNPA>
                          <CW><%= printerItem.CW * 100 %></CW>
                          <PW><%= printerItem.PW * 100 %></PW>
                          <PDCDL><%= printerItem.PDCDL * 100 %></PDCDL>
                          <PDCDR><%= printerItem.PDCDR * 100 %></PDCDR>
                          <XX><%= printerItem.XX * 100 %></XX>
                          <ZZ><%= printerItem.ZZ * 100 %></ZZ>
                          <MLFH><%= printerItem.MLFH * 100 %></MLFH>
                      </PRINTER>
                      <ORIENTATION value="0"/>
                      <ATTRIBUTES>
                          <FO value="0"/>
                          <DESC value=""/>
                      </ATTRIBUTES>
                      <SECTIONS>
                          <SECTION id="0" x1="0" y1="0" x2=<%= (stationeryItem.RollWidth - stationeryItem.MarginLeft - stationeryItem.MarginRight) * 100 %> y2=<%= stationeryItem.LabelHeight * 100 %>/>
                      </SECTIONS>
                      <FIELDS></FIELDS>
                      <thumbnail/>
                  </SCALE_LABEL>)
        Return label
    End Function

    ''' <summary>
    ''' Generates an element that represents an trace scheme attribute and its data
    ''' </summary>
    Private Shared Function GetCombinedTraceField(Entry As KeyValuePair(Of String, KeyValuePair(Of Integer, String)),
                                                  Y1 As Integer, X1 As Integer, Width As Integer, Bold As Boolean, AlignRight As Boolean) As XElement

        ' The field keeps the attribute's own type and value. Only type 251 fields also get a
        ' DESC, holding the key's first Chr(29) part.
        Dim FieldType As Integer = Entry.Value.Key
        Dim Value As String = Entry.Value.Value
        Dim Name As String = Entry.Key.Split(Chr(29))(0)

        Dim NewElement As XElement
        Dim Data As XElement

        ' The box spans X1 to X1+Width and Y1 down to Y1-300. FWG is 700 when bold and 400
        ' otherwise, FAL is 8 when right aligned and 7 otherwise, and FVL is 0 below project
        ' version 3100 and 2 from it.
        NewElement = <FIELD field_type=<%= FieldType %>>
                         <SEID value="0"/>
                         <FDO value="0"/>
                         <X1 value=<%= X1 %> custom_field="true"/>
                         <Y1 value=<%= Y1 %> custom_field="true"/>
                         <X2 value=<%= X1 + Width %> custom_field="true"/>
                         <Y2 value=<%= Y1 - 300 %> custom_field="true"/>
                         <FI value="0"/>
                         <FU value="0"/>
                         <FSK value="0"/>
                         <FVL value=<%= IIf(CurrentProject.Version.Replace(".", "") < 3100, 0, 2) %>/>
                         <FWG value=<%= IIf(Bold = True, 700, 400) %>/>
                         <FB value="0"/>
                         <FBT value="0"/>
                         <FNT value="DejaVu Sans"/>
                         <BC value="16777215"/>
                         <FC value="0"/>
                         <FNH value="300"/>
                         <FAL value=<%= IIf(AlignRight = True, 8, 7) %>/>
                         <foreground_field value="false"/>
                         <FT value="0"/>
                         <DSR value=<%= Value %> custom_field="true"/>
                     </FIELD>
        ' Data and NewElement refer to the same element, so the DESC added below is part of what
        ' is returned.
        Data = NewElement

        If FieldType = 251 Then
            NewElement.Add(<DESC value=<%= Name %>/>)
        End If

        Return Data

    End Function

    ''' <summary>
    ''' Builds the same FIELD layout as GetCombinedTraceField, but the type and DSR are passed in
    ''' directly and the DESC depends on the field's role.
    ''' </summary>
    Private Shared Function GetTraceField(FieldType As Integer, FieldDSR As String, Y1 As Integer, X1 As Integer, Width As Integer, Bold As Boolean, AlignRight As Boolean, IsSeparator As Boolean) As XElement

        Dim NewElement As XElement
        Dim Data As XElement

        NewElement = <FIELD field_type=<%= FieldType %>>
                         <SEID value="0"/>
                         <FDO value="0"/>
                         <X1 value=<%= X1 %> custom_field="true"/>
                         <Y1 value=<%= Y1 %> custom_field="true"/>
                         <X2 value=<%= X1 + Width %> custom_field="true"/>
                         <Y2 value=<%= Y1 - 300 %> custom_field="true"/>
                         <FI value="0"/>
                         <FU value="0"/>
                         <FSK value="0"/>
                         <FVL value=<%= IIf(CurrentProject.Version.Replace(".", "") < 3100, 0, 2) %>/>
                         <FWG value=<%= IIf(Bold = True, 700, 400) %>/>
                         <FB value="0"/>
                         <FBT value="0"/>
                         <FNT value="DejaVu Sans"/>
                         <BC value="16777215"/>
                         <FC value="0"/>
                         <FNH value="300"/>
                         <FAL value=<%= IIf(AlignRight = True, 8, 7) %>/>
                         <foreground_field value="false"/>
                         <FT value="0"/>
                         <DSR value=<%= FieldDSR %> custom_field="true"/>
                     </FIELD>
        Data = NewElement

        If FieldType = 251 Then
            If IsSeparator = True Then
                NewElement.Add(<DESC value=" : "/>)
            Else
                ' Non-separator type 251 fields are described by the first 50 characters of their
                ' DSR, or by "Generic Field" when the DSR contains %%+.
                NewElement.Add(<DESC value=<%= IIf(FieldDSR.Contains("%%+"), "Generic Field", Left(FieldDSR, 50)) %>/>)
            End If

        End If

        Return Data

    End Function

#Region "Edit Security"

    Public Shared Sub EditSecurity()
        Try
            ' The editor opens only when the first database has an operator role table; otherwise
            ' the thrown message is shown through the common catch. Unlike the other editors, an
            ' already open security editor is not brought to the front.
            Dim oprTs = CurrentProject.DatabaseDesigns(0).Database.GetOperatorRoleTable()
            If oprTs IsNot Nothing Then
                If Not IsNothing(SE) Then
                    If Globals.IsFormOpen(SE) = False Then
                        SE.Close()
                        SE = Nothing
                    Else
                        Exit Sub
                    End If
                End If

                If IsNothing(SE) Then
                    SE = New FormSecurityEditor
                    SE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
                End If
            Else
                Throw New ApplicationException(Translate.GetScreenText("This scale type does not support operator roles"))
            End If

        Catch ex As Exception
            SE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

#End Region

#Region "Edit Operators"

    Public Shared Sub EditOperators()
        Try
            If Not IsNothing(OE) Then
                If Globals.IsFormOpen(OE) = False Then
                    OE.Close()
                    OE = Nothing
                Else
                    'Form is in memory, bring it to the front
                    m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(OE)).DockHandler.Show()
                    Exit Sub
                End If
            End If

            If IsNothing(OE) Then
                OE = New FormOperatorEditor
                OE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            OE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

#End Region

#Region "Keyboard editor"

    Public Shared Sub CreateKeyboard(ByVal project As Project, ByVal Capability As String)
        Dim keyboardType As String
        Dim DR As DialogResult

        ' keyboard_type is read from the capability file's root scale element and handed to the
        ' new-design dialog. Nothing more happens unless that dialog returns OK.
        keyboardType = XDocument.Load(Capability).<scale>.@keyboard_type

        If FormDesignName IsNot Nothing Then FormDesignName.Dispose()
        FormDesignName = New DialogNewDesign
        FormDesignName.ShowInTaskbar = False
        DR = FormDesignName.ShowDialog(CurrentProject, Globals.GetMainForm, ICapabilityFile.CapabilityType.Keyboard, DialogNewDesign.ActionEnum.CreateNew, 0, "", "", "", Nothing, keyboardType)

        If DR = DialogResult.OK Then
            Try
                ' An open keyboard designer is reused for the new design through CreateNew. Only
                ' when none exists is table data regenerated and a new designer docked.
                If IsNothing(KDE) Then
                    ' New form required
                    ' Determine product locations required by keyboard designer
                    ' These are identified by colour in the keyboard file
                    project.DatabaseDesigns(0).GenerateTableData()

                    ' The dynamic keyboard type is passed lower-cased, as text.
                    KDE = New FormKeyboardDesigner(Capability, FormDesignName.DesignFileName, MXSettings.Int_Language_UI, GlobalLicenseDetails.FeatureCode, FormDesignName.ID, FormDesignName.DynamicKeyboardType.ToString.ToLowerInvariant)
                    KDE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
                Else
                    KDE.CreateNew(Capability, FormDesignName.DesignFileName, MXSettings.Int_Language_UI, FormDesignName.ID, FormDesignName.DynamicKeyboardType.ToString.ToLowerInvariant)
                End If

            Catch ex As Exception
                ' On failure the field is dropped, so the next call creates a fresh designer.
                KDE = Nothing
                m_Logger.Error(ex)
                Dialog_Exception.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    Public Shared Sub EditKeyboard(ByVal project As Project, ByVal Filename As String)
        Try
            ' A new designer is created only when none is open, and table data is regenerated only
            ' in that case. An open designer is brought to its tab and switched to Filename.
            If IsNothing(KDE) Then
                ' New form required
                ' Determine product locations required by keyboard designer
                ' These are identified by colour in the keyboard file
                project.DatabaseDesigns(0).GenerateTableData()

                KDE = New FormKeyboardDesigner(Filename, MXSettings.Int_Language_UI, "")
                KDE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            Else
                m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(KDE)).DockHandler.Show()
                KDE.EditExitingKeyboard(Filename, MXSettings.Int_Language_UI)
            End If

        Catch ex As Exception
            ' Clean-up after a failed open: a docked designer is focused and closed, and the field
            ' is cleared. An ObjectDisposedException from a designer that is already gone is only
            ' logged, so the original error is still shown.
            Try
                If Not IsNothing(KDE) Then
                    If m_ParentDock.Contains(KDE) Then
                        m_ParentDock.Contents(m_ParentDock.Contents.IndexOf(KDE)).DockHandler.Show()
                        KDE.Close()

                    End If

                    KDE = Nothing
                End If

            Catch ex2 As ObjectDisposedException
                m_Logger.Error(ex2)
            End Try

            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    ''' <summary>
    ''' Converts a MX8.6 keyboard design into a version 9 one
    ''' </summary>
    ''' <param name="Design">The version 8.6 keyboard to be converted</param>
    ''' <param name="Capability">The version 9 keyboard that contains undefined FFC's required for a scale</param>
    ''' <param name="OutputPath">The converted design</param>
    ''' <param name="ReportPath">The report showing what couldnt be converted</param>
    Public Shared Function ConvertKeyboard(ByVal Design As String, ByVal Capability As String, ByVal OutputPath As String, ByVal ReportPath As String) As Boolean
        ' The arguments are passed to KDE_Actions.ConvertDesign with the capability first and the
        ' design second, and its result is returned unchanged.
        Return KDE_Actions.ConvertDesign(Capability, Design, OutputPath, ReportPath)

    End Function

    ''' <summary>
    ''' The event arguments must be a KeyboardDesigner.EventArgsFilename, or the cast throws. The
    ''' saved file is matched by exact path against the project's keyboard designs. A match is
    ''' marked edited and refreshed, and its product key texts are pushed into the first database
    ''' design. Errors there are only logged. KeyboardChanged is raised whether or not a design
    ''' matched, so C:\\p\\k.xml is passed on as C:\p\k.xml.
    ''' </summary>
    Private Shared Sub KDE_DesignSaved(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KDE.DesignSaved
        ' Data has been added to a keyboard - fire off an event
        Dim Args As KeyboardDesigner.EventArgsFilename = CType(e, KeyboardDesigner.EventArgsFilename)
        Dim Design As KeyboardDesignFile = CurrentProject.KeyboardDesigns.Where(Function(z) z.Filename = Args.m_FileName).FirstOrDefault

        If Not Design Is Nothing Then
            Try
                Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited
                Design.Refresh()
                Dim ProductKeys = Design.GetProductKeyText()
                If ProductKeys.Count > 0 Then
                    CurrentProject.DatabaseDesigns(0).UpdateProductButtonText(ProductKeys)
                End If
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
        End If

        RaiseEvent KeyboardChanged(Args.m_FileName.Replace("\\", "\"))
    End Sub

    ''' <summary>
    ''' Clearing the field when the form closes makes the next EditKeyboard or CreateKeyboard build
    ''' a new designer instead of reusing a closed one.
    ''' </summary>
    Private Shared Sub KDE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles KDE.FormClosed
        KDE = Nothing
    End Sub

#End Region

#Region "Label Editor"

    Public Shared Sub CreateLabel(ByVal project As Project, ByVal Capability As String)
        Dim DR As DialogResult

        If FormDesignName IsNot Nothing Then FormDesignName.Dispose()
        FormDesignName = New DialogNewDesign
        FormDesignName.ShowInTaskbar = False
        DR = FormDesignName.ShowDialog(CurrentProject, Globals.GetMainForm, ICapabilityFile.CapabilityType.Label, DialogNewDesign.ActionEnum.CreateNew, 0, "", "", "", Nothing, Nothing)

        If DR = DialogResult.OK Then
            Try
                ' Unlike the keyboard designer, an open label designer is always closed and
                ' replaced, so each new label gets its own designer.
                If Not IsNothing(LDE) Then
                    LDE.Close()
                    LDE = Nothing
                End If

                If IsNothing(LDE) Then
                    project.DatabaseDesigns(0).GenerateTableData()

                    ' The stationery comes from the project's Stationery.xml, and the design's
                    ' display name is its file name without the extension.
                    LDE = New LabelDesigner.LabelDesignerForm(Capability, FormDesignName.PrinterType,
                                                              String.Format("{0}\{1}\Stationery.xml", project.Location, "\Data\Labels\Stationery"),
                                                              FormDesignName.StationeryItem,
                                                              FormDesignName.DesignFileName,
                                                              IO.Path.GetFileNameWithoutExtension(FormDesignName.DesignFileName),
                                                              MXSettings.Int_Language_UI, FormDesignName.ID, False, True, True, False)
                    ' A designer that reports LabelError is not shown. The field still holds it,
                    ' and the next CreateLabel or EditLabel closes it first.
                    If LDE.LabelError = False Then
                        LDE.HideStationeryButtons = True
                        LDE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
                    End If

                End If

            Catch ex As Exception
                LDE = Nothing
                m_Logger.Error(ex)
                Dialog_Exception.ShowDialog(ex, False, False)
            End Try
        End If
    End Sub

    Public Shared Sub EditLabel(ByVal project As Project, ByVal Filename As String)

        Try
            ' Any open label designer is closed first, so editing always opens Filename in a new
            ' designer.
            If Not IsNothing(LDE) Then
                LDE.Close()
                LDE = Nothing
            End If

            If IsNothing(LDE) Then
                project.DatabaseDesigns(0).GenerateTableData()
                Dim db As MXDatabase
                Dim fonts As New SortedSet(Of String)
                db = CurrentProject.DatabaseDesigns(0).Database
                ' The font list is filled only for XM SERIES databases at version 5030000 or above
                ' that have a fonts file. Otherwise the designer gets an empty list. The file is
                ' read as UTF-8, as the preferences write it, and the SortedSet removes duplicates and
                ' sorts the names.
                If db.ScaleType = "XM SERIES" And db.VersionNumber >= 5030000 AndAlso IO.File.Exists(CurrentProject.FontsFile) Then
                    fonts.UnionWith(IO.File.ReadAllLines(CurrentProject.FontsFile, System.Text.Encoding.UTF8))
                End If
                ' The font list is handed to the designer as a List. It is empty unless the
                ' condition above held.
                LDE = New LabelDesigner.LabelDesignerForm(Filename,
                                                          String.Format("{0}\{1}\Stationery.xml", project.Location, "\Data\Labels\Stationery"),
                                                          MXSettings.Int_Language_UI, False, True, True, False, fonts.ToList)
                LDE.HideStationeryButtons = True
                LDE.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If


        Catch ex As System.Reflection.TargetInvocationException
            ' Errors raised while constructing the designer arrive wrapped in
            ' TargetInvocationException. The user sees the outer and inner messages joined on two
            ' lines.
            LDE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(New ApplicationException(ex.Message & vbNewLine & ex.InnerException.Message), False, False)

        Catch ex As Exception
            LDE = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try
    End Sub

    Public Shared Sub ConvertLabel(ByVal DesignFile As String, ByVal OutputFile As String, ByVal ScaleCapability As String, ByVal PrinterCapability As String, ByVal ConversionReport As String, ByVal StationeryFile As String)
        ' Converts a label design file through LDE_Actions.ConvertDesign with the arguments in the
        ' same order. No result is returned to the caller.
        LabelDesigner.UI.LDE_Actions.ConvertDesign(DesignFile, OutputFile, ScaleCapability, PrinterCapability, ConversionReport, StationeryFile)

    End Sub

    ''' <summary>
    ''' Works like the keyboard handler, but without product key updates or error handling. A
    ''' matching label design is marked edited and refreshed, then LabelChanged is raised with
    ''' doubled backslashes collapsed.
    ''' </summary>
    Private Shared Sub LDE_DesignSaved(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDE.DesignSaved
        ' Data has been added to a label - fire off an event
        Dim Args As LabelDesigner.EventArgsFilename = CType(e, LabelDesigner.EventArgsFilename)
        Dim Design As LabelDesignFile = CurrentProject.LabelDesigns.Where(Function(z) z.Filename = Args.m_FileName).FirstOrDefault
        If Not Design Is Nothing Then
            Design.State = DesignFileBase.DesignStateEnum.AddedOrEdited
            Design.refresh()
        End If

        RaiseEvent LabelChanged(Args.m_FileName.Replace("\\", "\"))

    End Sub

    Private Shared Sub LDE_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles LDE.FormClosed
        ' Clearing the field lets the next CreateLabel or EditLabel skip closing a form that is
        ' already closed.
        LDE = Nothing
    End Sub

#End Region

#Region "Change Order Management"

#Region "Design Indexing"


    ''' <summary>
    ''' Launches the Design Manager
    ''' </summary>
    Public Shared Sub OpenLabelDesignManager()
        Try

            ' The manager is always closed and reopened rather than focused, so it is rebuilt from
            ' the current project each time. CloseOpenEditors also closes both managers.
            If Not IsNothing(LDM) Then
                LDM.Close()
                LDM = Nothing
            End If

            If IsNothing(LDM) Then
                LDM = New FormDesignManagement(ICapabilityFile.CapabilityType.Label, CurrentProject)
                LDM.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            LDM = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub
    Public Shared Sub OpenKeyboardDesignManager()
        Try

            If Not IsNothing(KDM) Then
                KDM.Close()
                KDM = Nothing
            End If

            If IsNothing(KDM) Then
                KDM = New FormDesignManagement(ICapabilityFile.CapabilityType.Keyboard, MXTool.Globals.CurrentProject)
                KDM.Show(m_ParentDock, WeifenLuo.WinFormsUI.Docking.DockState.Document)
            End If

        Catch ex As Exception
            KDM = Nothing
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Sub
#End Region

#End Region

#Region "Edit Piggy data"

    ''' <summary>
    ''' Each of these opens its own modal dialog over the main form and disposes it on return
    ''' through Using. None of them keeps a shared field, so CloseOpenEditors has nothing to close
    ''' for them.
    ''' </summary>
    Public Shared Sub EditDepartments()
        Using DED As New DialogDepartmentEdtior
            DED.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditDiscounts()
        Using DE As New DialogDiscountEdtior
            DE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditGroups()
        Using TGE As New DialogGroupEdtior
            TGE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditMessages()
        Using TGE As New DialogMessageEdtior
            TGE.ShowDialog(Globals.GetMainForm, 0)
        End Using
    End Sub

    Public Shared Sub EditFunctions()
        Using TGE As New DialogFunctionEdtior
            TGE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditPayments()
        Using PEd As New DialogPaymentEditor
            PEd.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditEft()
        Using PEd As New DialogEftEditor
            PEd.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditTimePeriod()
        Using DTPE As New DialogTimePeriodEditor
            DTPE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditLedger()
        Using DLE As New DialogLedgerEditor
            DLE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditScheduledTasks()
        Using DSE As New DialogScheduleEdtior
            DSE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditBarocde()
        Using DBE As New DialogBarcodeEditor()
            DBE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditMixAndMatch()
        Using MME As New DialogMixAndMatchEditor(DialogMixAndMatchEditor.Mode.Mix)
            MME.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub
    Public Shared Sub EditPluMacro()
        Using MME As New DialogMixAndMatchEditor(DialogMixAndMatchEditor.Mode.Macro)
            MME.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditNutrient()
        Using NUT As New DialogNutrientEditor()
            NUT.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditPackRuns()
        Using PRE As New DialogPackRunEditor
            PRE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditBins()
        ' Bins and tax rates reuse the generic secondary data editor on a table from the first
        ' database, with primary keys editable. For bins, the table is looked up by the short name
        ' BLU.
        Using BE As New DialogSecondaryDataEdtior(CurrentProject.DatabaseDesigns(0).Database.GetTableByShortName("BLU"))
            BE.AllowEditingPrimaryKeys = True
            BE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditContainers()
        Using CE As New DialogContainerEditor
            CE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditPrintData()
        Using PD As New DialogPrintDataEditor
            PD.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

    Public Shared Sub EditTaxRates()
        Using PD As New DialogSecondaryDataEdtior(CurrentProject.DatabaseDesigns(0).Database.GetTaxRateTable)
            PD.AllowEditingPrimaryKeys = True
            PD.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub
    Public Shared Sub EditOperatingModes()
        Using PD As New DialogOperatingModeEditor
            PD.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub
    Public Shared Sub EditElectronicShelfLabels()
        Using PD As New DialogElectronicShelfLabelEditor
            PD.AllowEditingPrimaryKeys = True
            PD.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub
#End Region

#Region "Launch editors"

#Region "Printer stationery editor"

    Public Shared Sub LaunchStationeryEditor(ByVal SelectedItem As String)
        Using SE As New DialogStationeryEditor(String.Format("{0}\{1}\Stationery.xml", CurrentProject.Location, "\Data\Labels\Stationery"), Projects.Location, CurrentProject.Text, SelectedItem)
            SE.ShowInTaskbar = False
            SE.ShowDialog(Globals.GetMainForm)

            ' After the dialog closes, whatever its result, every label design in the project
            ' refreshes its stationery, so edits made in the dialog are picked up.
            For Each labeldesign As LabelDesignFile In CurrentProject.LabelDesigns
                labeldesign.RefreshStationery()
            Next
        End Using
    End Sub

    Public Shared Sub LaunchPrinterEditor()
        ' Edits the printer capability folder under the current project's location, together with
        ' the projects location and the project's text.
        Using PE As New DialogPrinterEditor(CurrentProject.Location & "\Capabilities\Label Designer\Printers", Projects.Location, CurrentProject.Text)
            PE.ShowInTaskbar = False
            PE.ShowDialog(Globals.GetMainForm)
        End Using
    End Sub

#End Region

#End Region

#Region "Launch Remote Control"

    ''' <summary>
    ''' With Reinitialise True, the driver DLL is loaded from the application's Drivers\Remote
    ''' Control folder and RCDriverInterface is looked up. With False nothing is loaded and True is
    ''' returned. A failure is shown and the function ends without a Return, yielding False.
    ''' </summary>
    Public Shared Function InitialiseRemoteControl(ByVal Reinitialise As Boolean) As Boolean
        m_Logger.Debug("InitialiseRemoteControl - In")

        Try
            If Reinitialise = True Then

                RCDI = [Assembly].LoadFrom(ApplicationLocation & "\Drivers\Remote Control\RCDIDriver.dll")

                RCDI_Type = RCDI.GetType("RCDIDriver.RCDriverInterface")

                Dim M As MethodInfo() = RCDI_Type.GetMethods()
            End If

            Return True
        Catch ex As System.Exception
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        Finally
            m_Logger.Debug("InitialiseRemoteControl - out")
        End Try
    End Function

    Public Shared Function StartRemoteControl(ByVal ScaleType As String, ByVal IPAddress As String, ByVal Port As Integer, ByVal ScriptLocation As String, ByVal AuditLocation As String, ByVal ScaleVersion As Integer) As Boolean

        ' XS scales, compared ignoring case, use an in-process form. Every other scale type goes
        ' through the driver loaded by reflection.
        If ScaleType.ToUpperInvariant = "XS" Then
            Dim Found As Boolean = False
            For Each F As Form In Application.OpenForms
                ' A session is identified by both the form name and the title built from the IP
                ' address, so one XS form per scale address is allowed.
                If F.Name = "RemoteControlXs" AndAlso F.Text = String.Format("XS Remote Control {0}", IPAddress) Then
                    Found = True
                End If
            Next

            If Not Found Then
                ' The form's third argument is True only when the AppDomain data slot userId holds
                ' admin.
                Dim RCA As RUA_Interface.RemoteControlXs = New RUA_Interface.RemoteControlXs(IPAddress, Port, System.AppDomain.CurrentDomain.GetData("userId") = "admin")
                RCA.Show()
            Else
                GalleNix.ABMessageBox.Show("Remote Control is already running for that scale", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If

        Else
            ' The driver is loaded on first use, or again after CloseOpenEditors has cleared it. A
            ' failure to load returns False.
            If IsNothing(RCDI_Type) Then
                If Not InitialiseRemoteControl(True) Then
                    Return False
                End If
            End If

            ' A new driver instance is created for each session. Its Start call receives the title
            ' "ScaleType IPAddress", the same text StopRemoteControlSession looks for with
            ' FindWindow.
            Dim RCDI_INST As Object = Activator.CreateInstance(RCDI_Type)

            Dim args As Object = {ScaleType, IPAddress, Port, String.Format("{0} {1}", ScaleType, IPAddress), ScriptLocation, AuditLocation, MXSettings.Int_Language_UI, ScaleVersion}
            RCDI_Type.InvokeMember("Start", BindingFlags.InvokeMethod, Nothing, RCDI_INST, args)
        End If

        ' True is returned even when an XS session was already running and only a message was
        ' shown.
        Return True
    End Function

    Public Shared Function StopRemoteControlSession(ByVal ScaleType As String, ByVal IPAddress As String) As Boolean
        ' A session is found by its exact window title. When there is no such window, nothing
        ' needs stopping and True is returned.
        Dim windowHandle As IntPtr = GalleNix.NativeMethods.FindWindow(Nothing, String.Format("{0} {1}", ScaleType, IPAddress))
        Dim ProcessID As Int32

        Try
            If windowHandle <> IntPtr.Zero Then
                ' The user must confirm, with No as the default button. Declining returns False.
                If GalleNix.ABMessageBox.Show("A remote control session is currently active to this scale. Do you want to close it?", "Close", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
                    GalleNix.NativeMethods.GetWindowThreadProcessId(windowHandle, ProcessID)

                    ' The process that owns the window is found through the window's thread, then
                    ' killed.
                    Using proc As Process = Process.GetProcessById(ProcessID)
                        Dim count As Integer = 0
                        ' Kill is retried with 250 ms pauses. Because the check comes before the
                        ' increment, the fifth attempt, made with count 4, gives up about 1.25 s
                        ' after the first and returns False.
                        While Not proc.HasExited
                            proc.Kill()
                            Threading.Thread.Sleep(250)
                            If count > 3 Then
                                GalleNix.ABMessageBox.Show("Failed to terminate the session. Please do so manually", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Return False
                            End If

                            count = count + 1
                        End While
                    End Using

                    Return True
                Else

                    Return False
                End If
            Else

                Return True
            End If
        Catch ex As Exception
            ' Exceptions are shown to the user, and the function then returns False by default.
            m_Logger.Error(ex)
            Dialog_Exception.ShowDialog(ex, False, False)
        End Try

    End Function

    Public Shared Function AreRemoteControlSessionsActive() As Boolean
        ' On Error Resume Next skips any failing statement, such as reading the name or window of
        ' a process that has just exited, and the loop carries on.
        On Error Resume Next
        Dim processes As List(Of Process) = Diagnostics.Process.GetProcesses.ToList
        Dim Count As Integer
        For Each p As Process In processes
            Select Case p.ProcessName.ToLowerInvariant
                Case STR_M_REMOTE_CONTROL_DRIVER_NAME, STR_XTRA_REMOTE_CONTROL_DRIVER_NAME
                    ' Only driver processes that have a main window are counted, so instances
                    ' without a window are ignored.
                    If p.MainWindowHandle <> IntPtr.Zero Then
                        m_Logger.DebugFormat("Remote control running {0} - {1}", p.ProcessName, p.MainWindowTitle)
                        Count = Count + 1
                    End If
                Case Else
            End Select
        Next

        For Each F As Form In Application.OpenForms

            ' XS sessions are in-process forms and are counted by form name alone.
            If F.Name = "RemoteControlXs" Then
                m_Logger.DebugFormat("XS Remote control running {0}", F.Name)
                Count = Count + 1
            End If
        Next

        m_Logger.DebugFormat("There are {0} remote control sessions active", Count)
        Return Count > 0
    End Function

    Public Shared Sub StopAllRemoteControlSessions()
        ' Each driver process is asked to close its main window and is given up to 5 seconds. A
        ' failure for one process is logged, and the others are still tried.
        Dim processes As List(Of Process) = Diagnostics.Process.GetProcesses.ToList
        For Each p As Process In processes
            Try
                Select Case p.ProcessName.ToLowerInvariant
                    Case STR_M_REMOTE_CONTROL_DRIVER_NAME, STR_XTRA_REMOTE_CONTROL_DRIVER_NAME
                        p.CloseMainWindow()
                        p.WaitForExit(5000)
                    Case Else
                End Select
            Catch ex As Exception
                m_Logger.Error(ex)
            End Try
        Next


        ' OpenForms is copied first because closing a form removes it from that collection while
        ' the collection is being walked.
        Dim AllForms As New List(Of Form)

        For Each f In Application.OpenForms
            AllForms.Add(CType(f, Form))
        Next

        For Each F As Form In AllForms
            If F.Name = "RemoteControlXs" Then
                ' CloseForm is used so that XS forms also close under Mono while a modal dialog
                ' has disabled the other forms.
                CloseForm(F)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Closes the form as Close does on Windows. Mono's Close does nothing for a disabled form, and a modal
    ''' dialog (a wait dialog, the communications wizard) disables every other form, the main window that
    ''' holds the docked editors among them: the form and its window are enabled for the Close and disabled
    ''' again after it, while they are still there. Under a window manager Mono's Close also does nothing while
    ''' another modal form is the active window: that form counts as not modal for the Close. Mono's Form.Select makes a
    ''' docked form the main window's active control, past its dock pane, and the form's removal clears it only in the pane:
    ''' the active main window would select it again after the Close ("Cannot activate invisible or disabled control"), so
    ''' the main window forgets it first (Mono's own field; selecting the pane instead would hand it back to its first form).
    ''' </summary>
    Private Shared Sub CloseForm(ByVal F As Form)
        Dim Window As ContainerControl = TryCast(F.TopLevelControl, ContainerControl)
        If Window IsNot Nothing AndAlso Window.ActiveControl Is F Then GetType(ContainerControl).GetField("active_control", BindingFlags.Instance Or BindingFlags.NonPublic)?.SetValue(Window, Nothing)
        Dim Disabled As New List(Of Control)
        ' The window first: a control is not Enabled while its window is disabled.
        For Each C As Control In {F.TopLevelControl, F}.Distinct()
            ' Disabled records only what this method enabled, so no control that was already
            ' enabled is disabled afterwards.
            If Not C.Enabled Then C.Enabled = True : Disabled.Add(C)
        Next
        ' Mono's own field (none on Windows, where Close has neither check).
        Dim IsModal As FieldInfo = GetType(Form).GetField("is_modal", BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim Active As Form = Form.ActiveForm
        ' Only a different form that is both active and modal is toggled. If the field does not
        ' exist, nothing is active, F itself is active or the active form is not modal, Active
        ' becomes Nothing and no form is changed.
        If IsModal Is Nothing OrElse Active Is Nothing OrElse Active Is F OrElse Not Active.Modal Then Active = Nothing
        If Active IsNot Nothing Then IsModal.SetValue(Active, False)
        F.Close()
        ' The flag is restored right after Close, so the active dialog goes back to behaving as
        ' modal.
        If Active IsNot Nothing Then IsModal.SetValue(Active, True)
        ' A successful Close normally disposes F, so only controls still alive, such as the main
        ' window, are disabled again. If the close was cancelled, F is disabled again as well.
        For Each C As Control In Disabled.Where(Function(x) Not x.IsDisposed)
            C.Enabled = False
        Next
    End Sub

#End Region

End Class
