Imports System.ComponentModel

Public Interface IProject
   ''' <summary>
   ''' Some identifer for the Project
   ''' </summary>
   ''' <returns>The MXI Ticket Category</returns>
   <CategoryAttribute("General")>
   <DisplayName("MXI Category")>
   Property MXICategory() As String

   ''' <summary>
   ''' An identifier for the customer's project 
   ''' </summary>
   ''' <returns>The Customer's name</returns>
   <CategoryAttribute("General")>
   <DisplayName("Customer")>
   Property Customer() As String

   ''' <summary>
   ''' An identifier for the project
   ''' </summary>
   ''' <returns>The project name</returns>
   <CategoryAttribute("General")>
   <DisplayName("Name")>
   Property ProjectName() As String

   ''' <summary>
   ''' An disk storage location for the project
   ''' </summary>
   ''' <returns>The project's disk location</returns>
   <CategoryAttribute("General")>
   Property Location() As String

   ''' <summary>
   ''' Date the project was created
   ''' </summary>
   ''' <returns>datecreated as String</returns>
   ''' <remarks>Read only</remarks>
   <CategoryAttribute("General")>
   <DisplayName("Date Created")>
   ReadOnly Property DateCreated() As String

   ''' <summary>
   ''' Date last modified
   ''' </summary>
   ''' <returns>dateModified as String</returns>
   ''' <remarks>Read only</remarks>
   <CategoryAttribute("General")>
   <DisplayName("Date Modified")>
   ReadOnly Property DateModified() As String

   ''' <summary>
   ''' Gets the scale type
   ''' </summary>
   ''' <returns>Scale type as String</returns>
   <CategoryAttribute("Target Scale Type")>
   Property Scale() As String

   ''' <summary>
   ''' Version of the LaserVeyor software
   ''' </summary>
   ''' <returns>Version as String</returns>
   <CategoryAttribute("Target Scale Type")>
   Property Version() As String

   ''' <summary>
   ''' Indicates that the project is a working project stored in the user's AppDataLocal folder
   ''' "normally accessed during SW use. It is opposed to "stored" projects (the location defined
   ''' under ProjectsLocations).
   ''' </summary>
   ''' <value>Boolean</value>
   ''' <returns>True if project is stored within user's AppData-folder</returns>
   <Browsable(False)>
   Property IsProjectTemp() As Boolean

   ''' <summary>
   ''' Is the project open? (data can't be updated until it is open)
   ''' </summary>
   ''' <returns>Boolean </returns>
   <Browsable(False)>
   ReadOnly Property IsProjectLocked() As Boolean

   ''' <summary>
   ''' Gets the Project Scripts location
   ''' </summary>
   ''' <returns>The Project Scripts Location as String</returns>
   <Browsable(False)>
   ReadOnly Property ScriptLocation() As String

   ''' <summary>
   ''' Gets Project Audit location
   ''' </summary>
   ''' <returns>The Audit Location as String</returns>
   <Browsable(False)>
   ReadOnly Property AuditLocation() As String

   ''' <summary>
   ''' A collection of the databases associated with this project
   ''' </summary>
   <Browsable(False)>
   ReadOnly Property DatabaseCapabilities() As BindingList(Of ICapabilityFile)

   ''' <summary>
   ''' Gets the project's Keyboard Template location
   ''' </summary>
   ''' <returns>The project's Keyboard Template location as String</returns>
   <Browsable(False)>
   ReadOnly Property KeyboardDesignsLocation() As String

   ''' <summary>
   ''' The list of keyboard files in this project
   ''' </summary>
   ''' <returns>Collection of keyboad files associated with this project</returns>
   <Browsable(False)>
   ReadOnly Property KeyboardCapabilities() As BindingList(Of ICapabilityFile)

   ''' <summary>
   ''' Gets the project's Labels Template location
   ''' </summary>
   ''' <returns>The project's Labels Template location as String</returns>
   <Browsable(False)>
   ReadOnly Property LabelDesignsLocation() As String

   ''' <summary>
   ''' A collection of the label files associated with this project
   ''' </summary>
   <Browsable(False)>
   ReadOnly Property LabelCapabilities() As BindingList(Of ICapabilityFile)

   ''' <summary>
   ''' A collection of the printer files associated with this project
   ''' </summary>
   <Browsable(False)>
   ReadOnly Property PrinterCapabilities() As BindingList(Of ICapabilityFile)

   ''' <summary>
   ''' Determine if the project is open.
   ''' </summary>
   <Browsable(False)>
   ReadOnly Property IsOpen() As Boolean

   ''' <summary>
   ''' Returns <c>True</c> if the project has totals data imported in or capabilities.
   ''' </summary>
   <Browsable(False)>
   ReadOnly Property ContainsData() As Boolean

   ''' <summary>
   ''' Gets the project's Default Stationery location
   ''' </summary>
   ''' <returns>The project's Default Stationery location as String</returns>
   ReadOnly Property StationeryFile() As String

   ''' <summary>
   ''' Indicates project currently being loaded from file
   ''' </summary>
   ''' <value>Boolean</value>
   ''' <returns>Boolean</returns>
   ReadOnly Property IsLoading() As Boolean

   ''' <summary>
   ''' Gets/sets a summary of the project totals conversion activities
   ''' </summary>
   Property ConversionReport() As String

   ''' <summary>
   ''' Gets the project sqlcontext. If the project has been deleted this will be nothing.
   ''' </summary>
   ReadOnly Property Database As MXDatabase

   ''' <summary>
   ''' Replace the given project capability
   ''' </summary>
   Function ReplaceDesign(ByVal fileName As String, ByVal type As ICapabilityFile.CapabilityType, ByRef DesignType As Integer, Optional ByRef ImportedDesignID As Integer = 0) As Boolean

   ''' <summary>
   ''' Indicates if there are unprocessed totals files for this project (files in the totals import folder)
   ''' </summary>
   Function GetUnprocessedTotalsFiles() As List(Of String)

   ''' <summary>
   ''' Attempts to open the project via the database interface
   ''' </summary>
   ''' <returns>A flag indicating whether the project was opened successfully</returns>
   Function Open() As Boolean


   ''' <summary>
   ''' Closes the project and marks the database instance as no longer in service.
   ''' </summary>
   ''' <param name="Deleting">Needed to determine when dropping state during deletion</param>
   Function Close(Optional Deleting As Boolean = False) As Boolean


End Interface
