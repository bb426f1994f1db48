' Wraps one project's Database.xml in an MXDatabase and keeps it in step with the project. A new
' design builds its database from a capability and saves it at once. An existing design creates
' its database lazily through Open, which handles a missing capability by copying a matching
' capability file into the project and retrying. After each database save the dynamic table data
' is regenerated, and save errors are shown in a dialog on the UI thread. When the project moves,
' UpdateCapabilityLocations repoints the capability file and re-roots the stored media and totals
' paths on the new project folder.
Imports Database
Imports Database_Editor
Imports System.ComponentModel
Imports System.IO
Imports log4net

#Region "Database design file class"

Public Class DatabaseDesignFile
  Inherits DesignFileBase

#Region " Constants "

  ''' <summary>
  ''' Relative folder appended to the project location. Both Open and UpdateCapabilityLocations
  ''' build the database capability path from it.
  ''' </summary>
  Public Const Directory_Cap As String = "\Capabilities\Database"

#End Region

#Region " Variables "

  ''' <summary>
  ''' WithEvents attaches the DatabaseSaved and DatabaseSaveError handlers below whenever this field
  ''' is assigned. It is Nothing until the creating constructor or DoOpen runs, and again after
  ''' Close or Dispose.
  ''' </summary>
  Private WithEvents m_Database As MXDatabase

  Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DatabaseDesignFile))

#End Region

#Region " Properties "

  ''' <summary>
  ''' Returns Nothing while no database is open, which is why SetAllDataToChanged checks it first.
  ''' </summary>
  Public ReadOnly Property Database As MXDatabase
    Get
      Return m_Database
    End Get
  End Property

#End Region

#Region " Design file statics "

  Public Shared ReadOnly Property Thumbnail As Bitmap
    Get
      Return My.Resources.DatabaseBlue
    End Get
  End Property

#End Region

#Region " Design file methods "

  ''' <summary>
  ''' Creates a new design whose file is always Database.xml inside FileLocation. The database is
  ''' built from the given capability, with defaults when LoadDefaults is set, and is saved
  ''' immediately.
  ''' </summary>
  Public Sub New(ByVal containingProject As Project, Capability As String, ByVal FileLocation As String, LoadDefaults As Boolean)
    MyBase.New(containingProject, ICapabilityFile.CapabilityType.Database)

    Me.Filename = String.Format("{0}\Database.xml", FileLocation)
    Me.m_Database = New MXDatabase(Me.Filename, ContainingProject.IsProjectTemp, Capability, LoadDefaults)
    m_Database.Save(False)
  End Sub

  ''' <summary>
  ''' Records only the ID, so Filename and the database stay unset.
  ''' </summary>
  Public Sub New(ByVal containingProject As Project, ID As Integer)
    MyBase.New(containingProject, ICapabilityFile.CapabilityType.Database, ID)
  End Sub

  ''' <summary>
  ''' The base constructor stores Filename, calls GetDetails and registers the design state. The
  ''' database itself is not created until Open runs.
  ''' </summary>
  Public Sub New(ByVal containingProject As Project, ByVal Filename As String)
    MyBase.New(containingProject, ICapabilityFile.CapabilityType.Database, Filename, True)
  End Sub

  ''' <summary>
  ''' The base is disposed first, which releases the thumbnail, and then the database. The field is
  ''' cleared so later checks see Nothing.
  ''' </summary>
  Protected Overrides Sub Dispose(disposing As Boolean)
    If disposing Then
      MyBase.Dispose(disposing)
      If m_Database IsNot Nothing Then
        m_Database.Dispose()
        m_Database = Nothing
      End If
    End If
  End Sub

  ''' <summary>
  ''' Runs after each save so that the generated tables file reflects the saved data.
  ''' </summary>
  Private Sub m_Database_DatabaseSaved() Handles m_Database.DatabaseSaved
    m_Logger.Debug("Database was saved")
    Me.GenerateTableData()
    m_Logger.Debug("Done generating")
  End Sub

  Private Sub m_Database_DatabaseSaveError(sender As Object, e As EventArgs) Handles m_Database.DatabaseSaveError
    Call Me.ShowDatabaseErrors()
  End Sub

  ''' <summary>
  ''' Save errors may arrive off the UI thread. When the current modal dialog requires it, this
  ''' method re-enters itself on that dialog's thread through the delegate below before showing the
  ''' errors.
  ''' </summary>
  Private Sub ShowDatabaseErrors()
    Dim tmpForm As Form = GetCurrentModalDialog()

    If tmpForm.InvokeRequired Then
      Dim d As New ShowDatabaseErrors_CallBack(AddressOf ShowDatabaseErrors)
      tmpForm.Invoke(d)
    Else
      Try
        Using databaseErrors As New DialogDatabaseErrors
          databaseErrors.ShowDialog(tmpForm)
        End Using
      Catch ex As Exception
        m_Logger.Error(ex)

        ' A failure while showing the errors is logged and reported, and is not passed back into
        ' the save that raised the event.
        Dialog_Exception.ShowDialog(ex, False, False)
      End Try
    End If
  End Sub

  Private Delegate Sub ShowDatabaseErrors_CallBack()

  ''' <summary>
  ''' Creates the shared data folder under the machine-wide application data folder if it is
  ''' missing, then has the database write dynamic_tables.xml there. Any failure is logged and shown
  ''' rather than thrown, so a failure here never propagates back to the caller.
  ''' </summary>
  Public Sub GenerateTableData()

    Try
      m_Logger.Debug("Generating table data")
      If Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Gardevan Telbevio\Shared Data\") = False Then
        m_Logger.Debug("Creating the directory")

        Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Gardevan Telbevio\Shared Data\")
      End If

      m_Logger.Debug("Generating tables")


      Me.Database.GenerateTables(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Gardevan Telbevio\Shared Data\dynamic_tables.xml")
      m_Logger.Debug("Tables generated")
    Catch ex As Exception
      m_Logger.Error(ex)

      Dialog_Exception.ShowDialog(ex, False, False)
    End Try
  End Sub

  Public Sub EditDatabase()
    EditorManager.EditDatbase()
  End Sub

  Public Sub EditScheduledTasks()
    EditorManager.EditScheduledTasks()
  End Sub

  Public Sub EditLedger()
    EditorManager.EditLedger()
  End Sub

  Public Sub EditPayments()
    EditorManager.EditPayments()
  End Sub

  Public Sub EditEft()
    EditorManager.EditEft()
  End Sub

  Public Sub EditPLUs()
    EditorManager.EditProducts()
  End Sub

  Public Sub EditTimedPeriod()
    EditorManager.EditTimePeriod()
  End Sub

  Public Sub EditDepartments()
    EditorManager.EditDepartments()
  End Sub

  Public Sub EditDiscounts()
    EditorManager.EditDiscounts()
  End Sub

  Public Sub EditGroups()
    EditorManager.EditGroups()
  End Sub

  Public Sub EditMessages()
    EditorManager.EditMessages()
  End Sub

  Public Sub EditTraceSchemes()
    EditorManager.EditTraceSchemes()
  End Sub

  Public Sub EditPackRuns()
    EditorManager.EditPackRuns()
  End Sub

  Public Sub EditBins()
    EditorManager.EditBins()
  End Sub

  Public Sub EditContainers()
    EditorManager.EditContainers()
  End Sub

  Public Sub EditSecurity()
    EditorManager.EditSecurity()
  End Sub

  Public Sub EditFunctions()
    EditorManager.EditFunctions()
  End Sub

  Public Sub EditOperators()
    EditorManager.EditOperators()
  End Sub

  ''' <summary>
  ''' The media folder location is passed through to the editor unchanged.
  ''' </summary>
  Public Sub EditMedia(ByVal MediaLocation As String)
    EditorManager.EditMedia(MediaLocation)
  End Sub

  Public Sub EditMixAndMatch()
    EditorManager.EditMixAndMatch()
  End Sub

  Public Sub EditPrintData()
    EditorManager.EditPrintData()
  End Sub

  Public Sub EditTaxRates()
    EditorManager.EditTaxRates()
  End Sub

  Public Sub EditOperatingModes()
    EditorManager.EditOperatingModes()
  End Sub

  Public Sub EditElectronicShelfLabels()
    EditorManager.EditElectronicShelfLabels()
  End Sub

  Public Sub ReportDesigner()
    EditorManager.ReportDesigner()
  End Sub

  ''' <summary>
  ''' Opens the database if needed and keeps the capability file's name, but moves it under the
  ''' project's capability folder. It then re-roots the media and totals paths. For example, a
  ''' project at C:\P with capability X.xml gets C:\P\Capabilities\Database\X.xml.
  ''' </summary>
  Public Overrides Sub UpdateCapabilityLocations()
    m_Logger.Debug(NameOf(UpdateCapabilityLocations) & ":: NewLocation = " & ContainingProject.Location & Directory_Cap)
    Me.Open()

    Dim ChangedMediaFolders As Boolean = False

    Dim OldLocation As String = Me.m_Database.CapabilityFileName
    Dim NewLocation As String = String.Format("{0}\{1}", ContainingProject.Location & Directory_Cap, IO.Path.GetFileName(Me.m_Database.CapabilityFileName))

    ' When the path is unchanged, the assignment is skipped and the capability setting is left
    ' untouched.
    If NewLocation <> OldLocation Then
      Me.m_Database.CapabilityFileName = NewLocation
      ChangedMediaFolders = True
    End If

    Me.UpdateMediaFileLocations()
    Me.UpdateTotalsFileLocations()
  End Sub

  ''' <summary>
  ''' Only a CapabilityNotFoundException is handled. The capability matching the project's scale
  ''' alias and version is copied from the default location, Database.xml is pointed at the copy,
  ''' and the open is tried again.
  ''' </summary>
  Public Overrides Sub Open()

    Try
      Me.DoOpen()
    Catch ex As CapabilityNotFoundException
      Dim CapabilityFile As String
      CapabilityFile = CStr(ex.Data("FILENAME"))
      m_Logger.ErrorFormat("{0} - {1}", ex.Message, CapabilityFile)

      Dim newCapResult As String
      Dim newCapSearchPhrase As String

      m_Logger.Debug("Copying required database capabilities")

      Dim ScaleAlias As String = SupportedScales.GetAliasBasedOnScaleType(ContainingProject.Scale)
      ' The regex matches the whole file name, with spaces in the alias escaped. For example,
      ' alias "Scale A" with version 5 gives ^Scale\ A_5\.xml$, which matches only "Scale
      ' A_5.xml".
      newCapSearchPhrase = $"^{ScaleAlias.Replace(" ", "\ ")}_{ContainingProject.Version}\.xml$"
      newCapResult = Projects.CopyCapabilityFiles(newCapSearchPhrase, Projects.Default_DatabaseCapabilityLocation, ContainingProject.Location & Directory_Cap, Nothing, False)

      ' An empty result means no matching file was copied, so the original exception is rethrown
      ' as it was.
      If newCapResult <> [String].Empty Then
        m_Logger.Debug("Reassigning the correct capability to the database - " + newCapResult)

        'Update the DB.xml file so that it points to the new capability file in our project
        MXDatabase.ReassignCapabiltyFilename(Me.Filename, newCapResult)

        'Try and open again
        Me.DoOpen()
      Else
        'Rethrow as we don't know how to deal with the error
        Throw
      End If
    End Try
  End Sub

  ''' <summary>
  ''' The database is created only once, so a repeated Open does nothing. For temporary projects it
  ''' is not set as the editors' common database.
  ''' </summary>
  Private Sub DoOpen()
    If IsNothing(Me.m_Database) Then

      Me.m_Database = New MXDatabase(Me.Filename, ContainingProject.IsProjectTemp, ContainingProject.Location)
      If Not ContainingProject.IsProjectTemp Then
        Database_Editor.Common.SetCommonDatabase(m_Database)
      End If
    End If
  End Sub

  Public Overrides Sub Save()
    m_Logger.Error("not implemented")
  End Sub

  ''' <summary>
  ''' Passes flag 1, the AddedOrEdited value in DesignStateEnum, to the database's change flags.
  ''' Nothing happens when no database is open.
  ''' </summary>
  Friend Sub SetAllDataToChanged()
    If Me.Database IsNot Nothing Then
      Me.Database.SetAllChangeFlags(1, False)
    End If
  End Sub

#Region " Private methods "

  Private Sub UpdateMediaFileLocations()
    ' Media and icon tables are matched by short name without regard to case.
    Dim Tables = From tbls In Me.m_Database.Tables.Cast(Of Database.MXTable) _
                Where tbls.ShortName.ToLowerInvariant = "media" Or tbls.ShortName.ToLowerInvariant = "icon" _
                Select tbls

    For Each Tbl As MXTable In Tables
      ' When the table declares no path column, the name Blob is used.
      Dim ColumnName As String = Tbl.MSFNAMELongName

      If ColumnName Is Nothing Then
        ColumnName = StrConv("BLOB", VbStrConv.ProperCase)
      End If

      Try
        ' This shared flag is raised while rows are rewritten. It is lowered in Finally even if an
        ' edit throws.
        MXDatabase.IsLoadingData = True
        For Each DR As DataRow In Tbl.Rows
          If Not IsDBNull(DR(ColumnName)) AndAlso DR(ColumnName) <> "" Then
            Dim FileLoc As String = CStr(DR(ColumnName))
            ' Only the part from \Data\Media\ onward is kept and prefixed with the project
            ' location, and only if that file exists. For example, D:\Old\Data\Media\a.png in
            ' project C:\New becomes C:\New\Data\Media\a.png. An index of 0 or -1 leaves the value
            ' unchanged.
            Dim index As Integer = FileLoc.IndexOf("\Data\Media\")

            If (index > 0) AndAlso (File.Exists(ContainingProject.Location & FileLoc.Substring(index))) Then
              Try
                DR.BeginEdit()
                DR(ColumnName) = ContainingProject.Location & FileLoc.Substring(index)
                DR.EndEdit()
              Catch ex As Exception
                ' A failing row is logged and skipped, so the remaining rows are still updated.
                m_Logger.Error(ex)
              End Try
            End If
          End If
        Next
      Finally
        MXDatabase.IsLoadingData = False
      End Try
    Next
  End Sub

  ''' <summary>
  ''' Applies the same re-rooting to the CLOB column of alltot tables under \Data\Totals\. The
  ''' column is made writable first, and no loading flag is raised here.
  ''' </summary>
  Private Sub UpdateTotalsFileLocations()
    Dim Tables = From tbls In Me.m_Database.Tables.Cast(Of Database.MXTable) _
                Where tbls.ShortName.ToLowerInvariant = "alltot" _
                Select tbls

    For Each Tbl As MXTable In Tables
      Tbl.Columns("CLOB").ReadOnly = False

      For Each DR As DataRow In Tbl.Rows
        If Not IsDBNull(DR("CLOB")) AndAlso DR("CLOB") <> "" Then
          Dim FileLoc As String = CStr(DR("CLOB"))
          Dim index As Integer = FileLoc.IndexOf("\Data\Totals\")

          If (index > 0) AndAlso (File.Exists(ContainingProject.Location & FileLoc.Substring(index))) Then
            Try
              DR.BeginEdit()
              DR("CLOB") = ContainingProject.Location & FileLoc.Substring(index)
              DR.EndEdit()
            Catch ex As Exception
              m_Logger.Error(ex)
            End Try
          End If
        End If
      Next
    Next
  End Sub

#Region " Update products "

  ''' <summary>
  ''' Each dictionary describes one product, keyed by DID, PLU and DBT. The row is found by DID and
  ''' PLU through the table's long column names. The dictionary is passed to AddRecord only when the
  ''' row exists and its DBT differs, so this method never adds unknown products and never writes
  ''' unchanged text.
  ''' </summary>
  Public Sub UpdateProductButtonText(NameValuePairList As List(Of Dictionary(Of String, Object)))
    Dim MercTable As MXTable
    Dim LongName_DID As String
    Dim LongName_PLU As String
    Dim LongName_DBT As String

    Try
      If NameValuePairList.Count > 0 Then
        MercTable = m_Database.GetProductTable
        LongName_DID = MercTable.GetColumnLongName("DID")
        LongName_PLU = MercTable.GetColumnLongName("PLU")
        LongName_DBT = MercTable.GetColumnLongName("DBT")

        If IsNothing(MercTable) Then
          Exit Sub
        End If

        For Each NameValuePair In NameValuePairList
          If NameValuePair.Count > 0 Then
            Try
              ' The DID and PLU values are inserted into the filter expression as written, without
              ' quotes. FirstOrDefault yields Nothing when no row matches.
              Dim ProdRow As DataRow = MercTable.Select(String.Format("[{0}] = {1} AND [{2}] = {3}", LongName_DID, NameValuePair("DID"), LongName_PLU, NameValuePair("PLU"))).FirstOrDefault
              If Not IsNothing(ProdRow) AndAlso ProdRow(LongName_DBT) <> NameValuePair("DBT") Then
                MercTable.AddRecord(NameValuePair, Nothing, False, True)
              End If
            Catch ex As Exception
              ' A bad entry is logged and the loop moves on to the next one.
              m_Logger.Error(ex)
              Continue For
            End Try
          End If
        Next
      End If
    Catch ex As Exception
      m_Logger.Error(ex)
    End Try
  End Sub

#End Region

#End Region

#End Region

#Region " Public methods "

  ''' <summary>
  ''' Returns False and leaves the database open when MXDatabase.Close reports failure; otherwise
  ''' the database is disposed. The editors' common database is cleared only when this design
  ''' belongs to the current project, so closing another project leaves the active editors' data in
  ''' place.
  ''' </summary>
  Public Function Close(SaveIt As Boolean) As Boolean
#Region " Invariants "
    'ALL NON PROJECT TEMP PROJECTS MUST HAVE A DB.XML
    'ALL OPEN PROJECTS MUST "CONTAIN" A FILE THAT EXISTS
#End Region

    If IsNothing(Me.m_Database) = False Then
      If Me.m_Database.Close(SaveIt) = True Then
        Me.m_Database.Dispose()
        Me.m_Database = Nothing
      Else
        Return False
      End If
    End If

    If CurrentProject Is Me.ContainingProject Then
      'No current project to apply this database to
      Database_Editor.Common.SetCommonDatabase(Nothing)
    End If

    Return True
  End Function

#End Region


End Class

#End Region
