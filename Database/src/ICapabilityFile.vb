''' <summary>
''' The ICapabilityFile interface represents a capability file; a file which represents something that the scale may contain.
''' A database, a keyboard design or a label design are examples of things a scale can contain. A capability file is represented
''' in a projects' data directory as a file of the given name. A project contains the full set of capabilities that will be
''' deployed to the scale.
''' </summary>
Public Interface ICapabilityFile

   ''' <summary>
   ''' The file name represents the name of the capability file
   ''' </summary>
   ''' <remarks>This is obviously dependent on a functional file system</remarks>
   Property Filename() As String

   ''' <summary>
   ''' The thumbnail of a capability is a non-descript bitmap images to represent the file in the data sub-directory of a project
   ''' </summary>
   ''' <remarks>The thumbnail is intended to provide some visual indication of the capabilities' content</remarks>
   Property Thumbnail() As System.Drawing.Bitmap

   ''' <summary>
   ''' The capability type.
   ''' </summary>
   ''' <remarks>A scale can contain labels, keyboards, databases or other code or data items. A projects scale settings
   ''' file contains a section for each type of capability and a list of each item of this type that the project contains.
   ''' To determine in which section an item needs to be placed while deploying to the scale, a capabilityType is required.</remarks>
   ReadOnly Property Type As CapabilityType

   ''' <summary>
   ''' Delete the file and any other element associated with it in the current project
   ''' </summary>
   Sub Delete()

   ''' <summary>
   ''' The type of Capability the file represents
   ''' </summary>
   ''' <remarks>A scale can contain labels, keyboards, databases or other code or data items. A projects scale settings
   ''' file contains a section for each type of capability and a list of each item of this type that the project contains.
   ''' To determine in which section an item needs to be placed while deploying to the scale, a capabilityType is required.</remarks>
   Enum CapabilityType
      ''' <summary>
      ''' No member has an explicit value, so Database is 0, and it is what an unassigned
      ''' CapabilityType holds rather than Unknown. The rest follow in order up to Unknown, which is
      ''' 4.
      ''' </summary>
      [Database]
      [Label]
      [Keyboard]
      [Printer]
      ''' <summary>
      ''' Inserting a member before Unknown, or reordering members, changes the numbers of the
      ''' members after it. This matters wherever a CapabilityType is stored or compared as an
      ''' integer.
      ''' </summary>
      [Unknown]
      ' The capability kinds that MXTool's CapabilityFile and KeyboardDesignFile tell apart.
      [Certificate]
      [Firmware]
      [Pin]
      [Screen]
      [Keyboard_Definition_File]
   End Enum

End Interface
