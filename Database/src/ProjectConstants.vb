''' <summary>Project related constants utilised over many modules</summary>
Public Module ProjectConstants

   ''' <summary>
   ''' Bare file name with no directory, so callers join it to a project location.
   ''' </summary>
   Public Const ProjectFileName As String = "Project.xml"

   ''' <summary>
   ''' Ends with a backslash, so the capability subfolder constants join to it without another
   ''' separator, e.g. "\Capabilities\Database".
   ''' </summary>
   Public Const Directory_Cap As String = "\Capabilities\"
   Public Const Directory_Cap_Database = Directory_Cap & "Database"
   Public Const Directory_Cap_Keyboards = Directory_Cap & "Keyboard Designer"
   Public Const Directory_Cap_Label_Printers = Directory_Cap & "Label Designer\Printers"
   Public Const Directory_Cap_Label_Scales = Directory_Cap & "Label Designer\Scales"
   ''' <summary>
   ''' Data subfolders are built from Directory_Data, e.g. Directory_Stationery resolves to
   ''' "\Data\Labels\Stationery", so renaming a parent changes every path below it.
   ''' </summary>
   Public Const Directory_Data As String = "\Data"
   Public Const Directory_Database = Directory_Data & "\Database"
   Public Const Directory_Database_Customisations = Directory_Database & "\Customisations"
   Public Const Directory_Keyboards = Directory_Data & "\Keyboards"
   Public Const Directory_Labels = Directory_Data & "\Labels"
   Public Const Directory_Stationery = Directory_Labels & "\Stationery"
   Public Const Directory_RemotecontrolScripts As String = Directory_Data & "\Scripts"
   Public Const Directory_AuditLocation As String = Directory_Data & "\Audit"
   Public Const Directory_MediaLocation As String = Directory_Data & "\Media"
   Public Const Directory_MediaLocationImages As String = Directory_MediaLocation & "\Images"
   Public Const Directory_MediaLocationVideos As String = Directory_MediaLocation & "\Videos"
   Public Const Directory_MediaLocationSounds As String = Directory_MediaLocation & "\Sounds"
   Public Const Directory_Totals = Directory_Data & "\Totals"
   ''' <summary>
   ''' Sits directly under the root rather than under Data.
   ''' </summary>
   Public Const Directory_SQLBackup As String = "\SQLBackup"

End Module
