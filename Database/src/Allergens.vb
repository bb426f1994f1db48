' Builds the allergen list used for editing by merging read-only defaults from a per-language text
' file with user-added allergens held in the database, and saves edits back. GetAllergenFileName
' picks the defaults file that GetAllergensList parses. SaveAllergens stores only user entries,
' then rewrites the allergen-field line of registry.ctl. WriteAllergensTxtFile exports the merged
' list in the same caret-separated format the defaults file uses.
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports log4net
Imports Microsoft.Win32
Imports GalleNix

Public Class Allergens

    ''' <summary>
    ''' Prefix that identifies the allergen-fields line inside registry.ctl; the field list follows
    ''' the equals sign.
    ''' </summary>
    Private Const STR_ALLERGENFIELDS As String = "SOFTWARE\DORMETO\DRIVER\SYSTEM\ALLERGENFIELDS="
    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(Convert.ToString(MethodBase.GetCurrentMethod.DeclaringType))
    ''' <summary>
    ''' The {0} placeholder takes the language folder code that GetAllergenFileName fills in.
    ''' </summary>
    Private Shared ReadOnly m_AllergenFileName As String = Path.Combine(Globals.ApplicationLocation, "Drivers\MXAPI\Language\{0}\Allergens.txt")

    ''' <summary>
    ''' Defaults come first, in file order, followed by the database allergens; if the file is
    ''' missing, the result holds only database entries.
    ''' </summary>
    Public Shared Function GetAllergensList(Language As String) As BindingList(Of AllergenItem)
        m_Logger.Debug("Getting allergens")
        Dim AllergenFileName = GetAllergenFileName(Language)
        Dim Rtn As New BindingList(Of AllergenItem)
        Dim sAllergens As New Text.StringBuilder
        If File.Exists(AllergenFileName) Then
            m_Logger.Debug("Reading default allergens from file " & AllergenFileName)
            Dim EnglishNames = File.ReadAllLines(AllergenFileName, Text.Encoding.Default).ToList
            For Each EnglishName In EnglishNames
                If Not String.IsNullOrEmpty(EnglishName) Then
                    ' Each line is "Name^EnglishName". With no caret, or with more than one, the
                    ' first part serves as both, so "Milk" gives Milk/Milk and "A^B^C" gives A/A.
                    Dim Parts = EnglishName.Split("^"c)
                    If Parts.Length = 2 Then
                        ' File entries are marked read-only so that SaveAllergens never writes
                        ' them to the database.
                        Rtn.Add(New AllergenItem(Parts(0), True, Parts(1)))
                    Else
                        Rtn.Add(New AllergenItem(Parts(0), True, Parts(0)))
                    End If
                    sAllergens.Append($"({EnglishName}) ")
                End If
            Next
        End If
        Dim UserAllergens As List(Of AllergenItem) = SQLCEDatabaseFunctions.GetAllergens()
        For Each Allergen In UserAllergens
            Rtn.Add(Allergen)
            sAllergens.Append($"({Allergen.Name}) ")
        Next
        m_Logger.Debug("Added allergens " & sAllergens.ToString)
        Return Rtn
    End Function

    ''' <summary>
    ''' Deletions are issued before additions. Read-only entries are skipped in both lists, so
    ''' defaults from the file are never deleted or stored. Afterwards registry.ctl receives the
    ''' configured allergen field list.
    ''' </summary>
    Public Shared Sub SaveAllergens(AllergensList As BindingList(Of AllergenItem), DeletedAllergensList As List(Of AllergenItem))
        m_Logger.Debug("Saving allergens")
        Dim sAllergens As New System.Text.StringBuilder
        For Each Deallergen In DeletedAllergensList
            If Not Deallergen.ReadOnly Then
                SQLCEDatabaseFunctions.DeleteAllergen(Deallergen)
                m_Logger.Debug("Deleted allergen " & Deallergen.Name)
            End If
        Next
        For Each Allergen In AllergensList
            If Not Allergen.ReadOnly Then
                SQLCEDatabaseFunctions.AddAllergen(Allergen)
                m_Logger.Debug("Added allergen " + Allergen.Name)
            End If
        Next
        UpdateRegistryCTL(MXSettings.Comms_AllergenList)
    End Sub

    ''' <summary>
    ''' Any existing file is removed before the new lines are written. Each line comes from
    ''' AllergenItem.ToString, so it parses back the same way the defaults file does. Returns the
    ''' path written.
    ''' </summary>
    Public Shared Function WriteAllergensTxtFile(Language As String) As String
        Dim FileName As String = Path.Combine(IniFile.GetAppDataFolder(), "MXAPI RunDir\allergens.txt")
        Dim AllergensList = GetAllergensList(Language)
        Dim Lines As New List(Of String)
        m_Logger.Debug("Writing allergens to " & FileName)
        If File.Exists(FileName) Then
            File.Delete(FileName)
        End If
        For Each Allergen In AllergensList
            Lines.Add(Allergen.ToString)
        Next
        File.WriteAllLines(FileName, Lines.ToArray)
        Return FileName
    End Function

    ''' <summary>
    ''' Every line starting with the prefix becomes the prefix plus FieldNames; if no line matches,
    ''' the file is written back unchanged. A missing registry.ctl makes ReadAllLines throw.
    ''' </summary>
    Public Shared Sub UpdateRegistryCTL(FieldNames As String)
        Dim RegistryCTL = Path.Combine(IniFile.GetAppDataFolder, "MXAPI RunDir\registry.ctl")
        Dim Lines = File.ReadAllLines(RegistryCTL).ToList
        m_Logger.Debug("Updating registry.ctl file - " & RegistryCTL)
        For i As Integer = 0 To Lines.Count - 1 Step 1
            Dim Line = Lines(i)
            If Line.StartsWith(STR_ALLERGENFIELDS) Then
                Lines(i) = STR_ALLERGENFIELDS & FieldNames
                m_Logger.Debug("Setting " & STR_ALLERGENFIELDS & " = " & FieldNames)
            End If
        Next
        File.WriteAllLines(RegistryCTL, Lines.ToArray())
    End Sub

    ''' <summary>
    ''' Maps a language display name to its folder code, so "Deutsch" gives
    ''' ...\Language\DEU\Allergens.txt; any unlisted name, including English, falls back to ENG.
    ''' </summary>
    Public Shared Function GetAllergenFileName(Language As String) As String
        Select Case Language
            Case "Français"
                Return String.Format(m_AllergenFileName, "FRE")
            Case "Nederlands"
                Return String.Format(m_AllergenFileName, "NED")
            Case "Deutsch"
                Return String.Format(m_AllergenFileName, "DEU")
            Case "Italiano"
                Return String.Format(m_AllergenFileName, "ITA")
            Case "Español"
                Return String.Format(m_AllergenFileName, "ESP")
            Case Else
                Return String.Format(m_AllergenFileName, "ENG")
        End Select
    End Function

    Public Class AllergenItem

        Public Property Name As String
        Public Property EnglishName As String
        ''' <summary>
        ''' True for entries loaded from the defaults file; SaveAllergens skips these.
        ''' </summary>
        Public Property [ReadOnly] As Boolean

        Public Sub New()
            Name = String.Empty
            [ReadOnly] = False
        End Sub

        Public Sub New(Name As String, [ReadOnly] As Boolean, EnglishName As String)
            Me.Name = Name
            Me.ReadOnly = [ReadOnly]
            Me.EnglishName = EnglishName
        End Sub

        ''' <summary>
        ''' Reads only the NAME column, leaving EnglishName unset and ReadOnly False.
        ''' </summary>
        Public Sub New(RDR As System.Data.Common.DbDataReader)
            Name = RDR("NAME")
        End Sub

        ''' <summary>
        ''' Produces the caret form that GetAllergensList parses; with no English name the name is
        ''' repeated, e.g. "Egg^Egg".
        ''' </summary>
        Public Overrides Function ToString() As String
            If Not String.IsNullOrEmpty(EnglishName) Then
                Return $"{Name}^{EnglishName}"
            Else
                Return $"{Name}^{Name}"
            End If
        End Function

    End Class

End Class
