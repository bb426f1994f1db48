Imports Database
Imports GalleNix
Imports log4net

#Region "Design file abstract base class"

''' <summary>
''' Base for a project's design files. The project is held by weak reference, and equality elsewhere
''' is by ID.
''' </summary>
Public MustInherit Class DesignFileBase
  Implements IDisposable
  Implements ICapabilityFile

#Region " Variables "
  ''' <summary>
  ''' Class logger
  ''' </summary>
  Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(DesignFileBase))

  ''' <summary>
  ''' Project containing this design
  ''' </summary>
  Private ReadOnly m_containingProjectRef As WeakReference

#End Region

#Region " Properties "

  ''' <summary>
  ''' Design type.
  ''' </summary>
  Private ReadOnly m_Type As ICapabilityFile.CapabilityType
  ''' <summary>
  ''' Design state
  ''' </summary>
  Private m_State As DesignStateEnum
  ''' <summary>
  ''' Design thumbnail
  ''' </summary>
  Private m_Thumbnail As Bitmap

#End Region

#Region " Public properties "

  ''' <summary>
  ''' Design ID.
  ''' </summary>
  Public Property ID As Integer

  ''' <summary>
  ''' Design Name.
  ''' </summary>
  Public Property Name As String

#End Region

#Region " New "

  ''' <summary>
  ''' Constructor.
  ''' </summary>
  ''' <remarks>When this method is called a new design and file need to be created.</remarks>
  Protected Sub New(ByVal containingProject As Project, ByVal Type As ICapabilityFile.CapabilityType)
    ' A weak reference, so a design does not keep its project alive. ContainingProject throws once
    ' the project is collected.
    m_containingProjectRef = New WeakReference(containingProject)
    Me.m_Type = Type
  End Sub

  ''' <summary>
  ''' Constructor.
  ''' </summary>
  ''' <param name="ID">ID of design to create.</param>
  ''' <remarks>When this method is called a new design and file need to be created.</remarks>
  Protected Sub New(ByVal containingProject As Project, ByVal Type As ICapabilityFile.CapabilityType, ByVal ID As Integer)
    m_containingProjectRef = New WeakReference(containingProject)
    Me.m_Type = Type
    Me.ID = ID
  End Sub

  ''' <summary>
  ''' Constructor.
  ''' </summary>
  ''' <param name="Filename">Filename of file to load.</param>
  ''' <remarks>
  ''' When this method is called existing details need to be extracted
  ''' from the passed file.
  ''' </remarks>
  Protected Sub New(ByVal containingProject As Project, ByVal Type As ICapabilityFile.CapabilityType, ByVal Filename As String, Optional updateDesignInDatabase As Boolean = True)
    m_containingProjectRef = New WeakReference(containingProject)
    Me.m_Type = Type
    ' LoadDesign calls the overridable GetDetails before any derived constructor body has run.
    Me.LoadDesign(Filename, updateDesignInDatabase)
  End Sub

#End Region

#Region " IDisposable "

  Public Sub Dispose() Implements IDisposable.Dispose
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub

  Protected Overridable Sub Dispose(disposing As Boolean)
    If disposing Then
      If m_Thumbnail IsNot Nothing Then
        m_Thumbnail.Dispose()
        m_Thumbnail = Nothing
      End If
    End If
  End Sub

#End Region

#Region " Filename "
  ''' <summary>
  ''' Design filename.
  ''' </summary>
  Public Property Filename As String Implements ICapabilityFile.Filename

#End Region

#Region " Public methods "

  Public MustOverride Sub Open()

  Public MustOverride Sub Save()

  Public MustOverride Sub UpdateCapabilityLocations()

  Public Overridable Sub Delete() Implements ICapabilityFile.Delete
    ' A missing file is not an error.
    If IO.File.Exists(Me.Filename) Then
      IO.File.Delete(Me.Filename)
    End If
  End Sub

  Public Overridable Sub GetDetails()
  End Sub

  Public Overridable Sub ChangeID(ByVal NewID As Integer)
    Me.ID = NewID

    ' Save runs before GetDetails, so details are re-read after the new ID is saved.
    Me.Save()
    Me.GetDetails()
  End Sub

  ''' <summary>
  ''' Add/update the design state on the database.
  ''' </summary>
  Friend Overridable Sub AddUpdateDesignInDatabase(ByVal ChangeFlag As Integer)
    ' Needs a project with at least one database design that has a loaded database. The first one
    ' is always used.
    If (Me.ContainingProject IsNot Nothing) AndAlso (Me.ContainingProject.DatabaseDesigns.Count > 0) AndAlso ((Me.ContainingProject.DatabaseDesigns.Item(0).Database IsNot Nothing)) Then
      'if project not open change flag to unchanged
      If Me.ContainingProject.IsOpen = False Then
        ChangeFlag = DesignStateEnum.Unchanged
      End If
      'Add check flag if design is in database and available
      If Me.Type = ICapabilityFile.CapabilityType.Keyboard Or Me.Type = ICapabilityFile.CapabilityType.Label Then
        ' Only Keyboard and Label designs are recorded. m_State is replaced by the value the
        ' database returns.
        Me.m_State = Me.ContainingProject.DatabaseDesigns.Item(0).Database.AddUpdateDesign(Me.Type, Me.ID, 0, Me.Name, IO.Path.GetFileName(Me.Filename), ChangeFlag, Me.ContainingProject.IsLoading)
      End If
    End If
  End Sub

  Public Function AllowEditing() As Boolean
    ' Any state other than Deleted allows editing.
    If Me.State <> DesignFileBase.DesignStateEnum.Deleted Then
      Return True
    End If

    ABMessageBox.Show("This design cannot be edited as it has been marked for deletion.", "Deleted Design", MessageBoxButtons.OK, MessageBoxIcon.Information)
    Return False
  End Function

  Private Sub LoadDesign(ByVal Filename As String, ByVal updateDesignInDatabase As Boolean)
    Me.Filename = Filename

    Me.GetDetails()

    If updateDesignInDatabase Then
      ' Passes the current m_State, which stays Unchanged (0) unless GetDetails set it.
      Me.AddUpdateDesignInDatabase(Me.m_State)
    End If
  End Sub

#End Region

#Region " State "
  ''' <summary>
  ''' Current design state.
  ''' </summary>
  Public Enum DesignStateEnum
    AddedOrEdited = 1
    Deleted = 2
    Unchanged = 0
  End Enum

  ''' <summary>
  ''' Sets the state without writing it to the database, unlike the State setter.
  ''' </summary>
  Friend Sub SetState(ByVal ChangeFlag As Integer)
    Me.m_State = ChangeFlag
  End Sub

  Public Overridable Property State As DesignStateEnum
    Get
      Return Me.m_State
    End Get
    Set(value As DesignStateEnum)
      Me.m_State = value

      ' Every assignment writes the state through to the database.
      AddUpdateDesignInDatabase(CInt(Me.m_State))
    End Set
  End Property

#End Region

#Region " Type "
  Public ReadOnly Property Type As ICapabilityFile.CapabilityType Implements ICapabilityFile.Type
    Get
      Return Me.m_Type
    End Get
  End Property

#End Region


#Region " ProjectContainingMe "
  Protected ReadOnly Property ContainingProject As MXTool.Project
    Get
      If m_containingProjectRef.IsAlive = False Then
        Throw New ApplicationException("Project containing me has been garbage collected")
      End If
      Return DirectCast(m_containingProjectRef.Target, MXTool.Project)
    End Get
  End Property

#End Region

#Region " Thumbnail "
  ''' <summary>
  ''' Design thumbnail
  ''' </summary>
  Property Thumbnail As Bitmap Implements ICapabilityFile.Thumbnail
    Get
      Return Me.m_Thumbnail
    End Get
    Set(value As Bitmap)
      ' The passed bitmap is kept and drawn on directly, so the caller's image changes. Dispose
      ' releases it.
      Me.m_Thumbnail = value

      'Add the ID to the image
      Try
        Using g As Drawing.Graphics = Drawing.Graphics.FromImage(Me.m_Thumbnail)
          ' The font size depends on resolution: 72 dpi or less gives 15, 73 to 96 dpi gives 28,
          ' and anything higher gives 24.
          Dim Size As Integer = 24

          If value.HorizontalResolution <= 72 Then
            Size = 15
          ElseIf value.HorizontalResolution <= 96 Then
            Size = 28
          End If

          Using idFont As New Font("Arial", Size)
            Call TextRenderer.DrawText(g, CStr(Me.ID), idFont, Point.Empty, Color.White, Color.Black)
          End Using

          g.DrawImage(Me.m_Thumbnail, Point.Empty)
          ' All white pixels, including the ID text drawn in white, become transparent.
          Me.m_Thumbnail.MakeTransparent(Color.White)
        End Using
      Catch ex As Exception
        m_Logger.Error(ex)

        Dialog_Exception.ShowDialog(ex, False, False)
      End Try

    End Set
  End Property

#End Region

End Class

#End Region

''' <summary>
''' Two designs are equal when their IDs match. File names are not compared.
''' </summary>
Public Class DesignFileComparer
  Implements IEqualityComparer(Of DesignFileBase)

  Public Function Equals(ByVal x As DesignFileBase, ByVal y As DesignFileBase) As Boolean Implements IEqualityComparer(Of DesignFileBase).Equals

    'Check whether the compared objects reference the same data.
    If Object.ReferenceEquals(x, y) Then
      Return True
    End If

    'Check whether any of the compared objects is null.
    If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
      Return False
    End If

    'Check whether the products' properties are equal.
    Return x.ID = y.ID

  End Function

  Public Function GetHashCode(ByVal obj As DesignFileBase) As Integer Implements IEqualityComparer(Of DesignFileBase).GetHashCode

    'Check whether the object is null
    If Object.ReferenceEquals(obj, Nothing) Then
      Return 0
    End If

    'Get the hash code for the Id field.
    Return obj.ID.GetHashCode

  End Function

End Class

Public Class LabelDesignFileComparer
  Implements IEqualityComparer(Of LabelDesignFile)

  Public Function Equals(ByVal x As LabelDesignFile, ByVal y As LabelDesignFile) As Boolean Implements IEqualityComparer(Of LabelDesignFile).Equals

    'Check whether the compared objects reference the same data.
    If Object.ReferenceEquals(x, y) Then
      Return True
    End If

    'Check whether any of the compared objects is null.
    If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
      Return False
    End If

    'Check whether the designs' IDs are equal.
    Return x.ID = y.ID

  End Function

  Public Function GetHashCode(ByVal obj As LabelDesignFile) As Integer Implements IEqualityComparer(Of LabelDesignFile).GetHashCode

    'Check whether the object is null
    If Object.ReferenceEquals(obj, Nothing) Then
      Return 0
    End If

    'Get the hash code for the Id field.
    Return obj.ID.GetHashCode

  End Function

End Class

Public Class KeyboardDesignFileComparer
  Implements IEqualityComparer(Of KeyboardDesignFile)

  Public Function Equals(ByVal x As KeyboardDesignFile, ByVal y As KeyboardDesignFile) As Boolean Implements IEqualityComparer(Of KeyboardDesignFile).Equals

    'Check whether the compared objects reference the same data.
    If Object.ReferenceEquals(x, y) Then
      Return True
    End If

    'Check whether any of the compared objects is null.
    If Object.ReferenceEquals(x, Nothing) OrElse Object.ReferenceEquals(y, Nothing) Then
      Return False
    End If

    'Check whether the designs' IDs are equal.
    Return x.ID = y.ID

  End Function

  Public Function GetHashCode(ByVal obj As KeyboardDesignFile) As Integer Implements IEqualityComparer(Of KeyboardDesignFile).GetHashCode

    'Check whether the object is null
    If Object.ReferenceEquals(obj, Nothing) Then
      Return 0
    End If

    'Get the hash code for the Id field.
    Return obj.ID.GetHashCode

  End Function

End Class
