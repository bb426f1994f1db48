' Moves text between the program's stored markup form and an external editor dialog.
' LaunchTextEditor runs the text through ConvertToABML and CorrectInvalidMFonts and writes it to a
' per-instance exchange file. It then shows the editor modally, reads the same file back, and
' applies RemoveABML (plain-text mode only) and ConvertFromABML. In the stored form, ESC is shown
' as the visible replacement character and angle brackets are written as &lt; and &gt;, while the
' editor side uses real ESC and literal brackets. RemoveXMLABML, ConvertPointSize and FindAll act
' on the stored form, and RemoveABML acts on the raw form.
Option Explicit On
Option Strict On

Imports System.IO
Imports System.Text.RegularExpressions
Imports log4net

''' <summary>
''' Manager for handling requests between Mx and the text editor.
''' </summary>
Public Class EditorManager

#Region "Constants"

    Public Const STR_ESCAPE_REPLACEMENT_CHAR As Char = "␛"c

#End Region

#Region "Public Enums"

    ''' <summary>
    ''' Chooses what RemoveXMLABML puts in place of alignment tags and line feeds: a CRLF pair or a
    ''' single space.
    ''' </summary>
    Public Enum LineFeedReplacementEnum
        CRLF
        Space
    End Enum

#End Region

#Region "Logging"

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(Convert.ToString(System.Reflection.MethodBase.GetCurrentMethod().DeclaringType))

#End Region

#Region "Members"

    ''' <summary>
    ''' Editor folder beside the running assembly, exposed through TextEditorLocation.
    ''' </summary>
    Private Shared ReadOnly m_TextEditorLocation As String = Path.Combine(Globals.ApplicationLocation, "TextEditor")
    ''' <summary>
    ''' Exchange file under the common application data folder, per instance name; LaunchTextEditor
    ''' overwrites it before each launch and reads it back after the dialog closes.
    ''' </summary>
    Private Shared ReadOnly m_TextFile As String = $"{Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)}\Gardevan Telbevio\MXBusiness\{GalleNix.IniFile.GetLongInstanceName}\TextEditor.txt"

#End Region

#Region "Constructors"

    Public Sub New()

    End Sub

#End Region

#Region "Properties"

    Public Shared ReadOnly Property TextEditorLocation() As String
        Get
            Return EditorManager.m_TextEditorLocation
        End Get
    End Property

#End Region

#Region "Public Functions"


    ''' <summary>
    ''' Returns the edited text in stored form. The UI language picks the editor's language name,
    ''' falling back to English, and the allergen text is only built when MxapiField equals the
    ''' allergen list setting. Common.CurrentDatabase must be set, since the font list reads its
    ''' project folder, scale type and version number.
    ''' </summary>
    Public Shared Function LaunchTextEditor(ByVal MxapiField As String,
                                            ByVal TextToEdit As String,
                                            ByVal PlainTextMode As Boolean,
                                            ByVal MaxLength As Integer,
                                            ByVal Height As Integer,
                                            ByVal Width As Integer,
                                            ByVal ReadOnlyMode As Boolean) As String

        Dim TextLanguage As String
        Dim ISOLanguage As String

        Select Case MXSettings.Int_Language_UI
            Case "Français"
                TextLanguage = "French"
                ISOLanguage = "Fre"
            Case "Nederlands"
                TextLanguage = "Dutch"
                ISOLanguage = "Ned"
            Case "Deutsch"
                TextLanguage = "German"
                ISOLanguage = "Deu"
            Case "Italiano"
                TextLanguage = "Italian"
                ISOLanguage = "Ita"
            Case "Español"
                TextLanguage = "Spanish"
                ISOLanguage = "Esp"
            Case Else
                TextLanguage = "English"
                ISOLanguage = "Eng"
        End Select

        Dim Allergen As String

        If Not String.IsNullOrEmpty(MxapiField) AndAlso MxapiField = MXSettings.Comms_AllergenList Then
            Allergen = Allergens.WriteAllergensTxtFile(MXSettings.Int_Language_UI)
        Else
            Allergen = String.Empty
        End If

        Dim FontFile As String

        ' Plain-text mode passes the fixed name PlainText instead of the configured FontFile.
        If Not PlainTextMode Then
            FontFile = EditorManager.FontFile
        Else
            FontFile = "PlainText"
        End If

        ' Nothing becomes an empty string because ConvertToABML reads Length and would throw on
        ' Nothing.
        If IsNothing(TextToEdit) Then
            TextToEdit = ""
        End If
        ' False overwrites earlier content; the text is first turned into the editor's raw form,
        ' then long font tags are shortened.
        Using sw As New StreamWriter(m_TextFile, False, Text.Encoding.UTF8)
            Dim AftertheWriting As String = ConvertToABML(TextToEdit)
            AftertheWriting = CorrectInvalidMFonts(AftertheWriting)
            sw.Write(AftertheWriting)
            sw.Close()
        End Using

        ' Starts from the first open form, so at least one form must be open; the first modal form
        ' found takes over so the editor sits above it.
        Dim owner As Form = Application.OpenForms(0)

        For Each form As Form In Application.OpenForms
            If form.Modal Then
                owner = form
                Exit For
            End If
        Next

        Dim FontFilename As String = Path.Combine(Common.CurrentDatabase.ProjectFolder, "Fonts.txt")
        ' A SortedSet keeps names ordered and drops duplicates, so a name in Fonts.txt that
        ' repeats a built-in one appears once.
        Dim FontList As New SortedSet(Of String)
        FontList.Add("DejaVu Sans")
        FontList.Add("Steelfish")
        FontList.Add("Gnuolane Free")

        ' Extra fonts only for the XM SERIES scale type: one from version 3030000, the larger set
        ' and Fonts.txt from 5030000; a version of 4000000 adds only DejaVu Sans Mono.
        If Common.CurrentDatabase.ScaleType = "XM SERIES" Then
            If Common.CurrentDatabase.VersionNumber >= 3030000 Then
                FontList.Add("DejaVu Sans Mono")
            End If

            If Common.CurrentDatabase.VersionNumber >= 5030000 Then
                FontList.Add("Amatic SC")
                FontList.Add("Arial")
                FontList.Add("Carlito")
                FontList.Add("Courier New")
                FontList.Add("DejaVu Serif")
                FontList.Add("DejaVu Serif Condensed")
                FontList.Add("Droid Sans")
                FontList.Add("FreeMono")
                FontList.Add("Lucida Sans")
                FontList.Add("Tahoma")
                FontList.Add("Times New Roman")
                FontList.Add("URW Bookman L")

                ' Each line of Fonts.txt is taken as one font name.
                If File.Exists(FontFilename) Then
                    FontList.UnionWith(File.ReadAllLines(Path.Combine(Common.CurrentDatabase.ProjectFolder, "Fonts.txt"), System.Text.Encoding.UTF8))
                End If
            End If
        End If

        ' ShowDialog blocks until the editor closes, so the read below sees what the editor left
        ' in the file; Using disposes the form afterwards.
        Using DRE As New TextEditor.FormMain(Height, Width, m_TextFile, FontFile, FontList.ToList(), Allergen, TextLanguage, MaxLength, PlainTextMode, False, ReadOnlyMode)
            DRE.ShowDialog(owner)
        End Using

        Dim sr As New StreamReader(EditorManager.m_TextFile, System.Text.Encoding.UTF8)
        Dim ReturnString As String = sr.ReadToEnd()
        sr.Close()

        ' Plain-text mode strips markup before the conversion back; an empty result skips
        ' RemoveABML.
        If Not String.IsNullOrEmpty(ReturnString) Then
            If PlainTextMode Then
                ReturnString = EditorManager.RemoveABML(ReturnString)
            End If
        End If

        ' A result wrapped in double quotes loses one quote at each end, so "abc" with its quotes
        ' becomes abc; both branches then convert to stored form.
        If ReturnString.StartsWith("""") And ReturnString.EndsWith("""") Then
            ReturnString = ReturnString.Substring(1, ReturnString.Count - 2)
            ReturnString = ConvertFromABML(ReturnString)
        Else
            ReturnString = ConvertFromABML(ReturnString)
        End If

        Return ReturnString

    End Function

    ''' <summary>
    ''' This function is to correct text saved in ABML format that has incorrect F values saved.
    ''' </summary>
    ''' <param name="StringToCorrect"></param>
    ''' <returns></returns>
    Private Shared Function CorrectInvalidMFonts(ByVal StringToCorrect As String) As String

        ' Single digits and uppercase letters; each long font tag ending in one of them is swapped
        ' for the short F tag with the same suffix, so one ending in Font 7 becomes <F7>.
        Dim InvalidFontArray() As String = {"0", "1", "2", "3", "4", "5", "6", "7", "8", "9",
                                             "A", "B", "C", "D", "E", "F", "G", "H", "I", "J", "K", "L", "M", "N",
                                             "O", "P", "Q", "R", "S", "T", "U", "V", "W", "X", "Y", "Z"}

        For Each invalidfont As String In InvalidFontArray

            Dim InvaildFText As String = $"<Wft;0, Gardevan Font {invalidfont};>"
            Dim CorrectFText As String = $"<F{invalidfont}>"

            StringToCorrect = StringToCorrect.Replace(InvaildFText, CorrectFText)

        Next

        ' Lowercase <wf0> to <wf9> become <Wf0> to <Wf9>; other lowercase tags are left alone.
        For i As Integer = 0 To 9
            StringToCorrect = StringToCorrect.Replace($"<wf{i}>", $"<Wf{i}>")
        Next

        Return StringToCorrect
    End Function

    ''' <summary>
    ''' Convert unalterablw ABML string to editable escape replaced ABML
    ''' </summary>
    ''' <param name="StringToReplace"></param>
    ''' <returns></returns>
    Public Shared Function ConvertToABML(StringToReplace As String) As String
        ' Text without the replacement character is returned as is, so its &lt; and &gt; stay
        ' encoded. A Nothing input throws.
        If StringToReplace.Length = 0 OrElse Not StringToReplace.Contains(STR_ESCAPE_REPLACEMENT_CHAR) Then Return StringToReplace

        ' Order matters: the replacement character becomes ESC before entities are decoded, and
        ' FixBrokenABML runs last because it keeps ESC while blanking other control characters.
        StringToReplace = StringToReplace.Replace(STR_ESCAPE_REPLACEMENT_CHAR, Chr(27))

        ' Every entity is decoded, not only those inside tags; for example ␛&lt;C&gt;Hi becomes
        ' ESC followed by <C>Hi.
        StringToReplace = StringToReplace.Replace("&lt;", "<")
        StringToReplace = StringToReplace.Replace("&gt;", ">")
        StringToReplace = FixBrokenABML(StringToReplace)

        Return StringToReplace
    End Function

    ''' <summary>
    ''' Convert all ESC characters to the replacement character
    ''' </summary>
    ''' <param name="StringToReplace"></param>
    ''' <returns></returns>
    Public Shared Function ConvertFromABML(StringToReplace As String) As String
        ' Text with no ESC is returned untouched, so its literal brackets stay unencoded; ESC
        ' followed by <C>Hi becomes ␛&lt;C&gt;Hi.
        If StringToReplace.Length = 0 OrElse Not StringToReplace.Contains(Chr(27)) Then Return StringToReplace

        StringToReplace = StringToReplace.Replace(Chr(27), STR_ESCAPE_REPLACEMENT_CHAR)

        ' All brackets are encoded, so a literal a<b in text holding any ESC becomes a&lt;b.
        StringToReplace = StringToReplace.Replace("<", "&lt;")
        StringToReplace = StringToReplace.Replace(">", "&gt;")
        StringToReplace = FixBrokenABML(StringToReplace)

        Return StringToReplace
    End Function

    ''' <summary>
    ''' Blanks control characters to spaces, keeping line feed (10), carriage return (13) and ESC
    ''' (27), which the markup relies on.
    ''' </summary>
    Private Shared Function FixBrokenABML(SourceString As String) As String

        For i As Integer = 0 To 26
            If Not i = 10 And Not i = 13 Then
                SourceString = SourceString.Replace(Strings.Chr(i), " ")
            End If
        Next

        For i As Integer = 28 To 31
            SourceString = SourceString.Replace(Strings.Chr(i), " ")
        Next

        ' Every Wft;0 followed by a space gains a leading semicolon and a comma after the 0.
        SourceString = SourceString.Replace("Wft;0 ", ";Wft;0, ")

        Return SourceString

    End Function

    ''' <summary>
    ''' Remove XML representation of ABML line breaks
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <returns></returns>
    Public Shared Function RemoveXMLABML(Text As String, Optional LineFeedReplacement As LineFeedReplacementEnum = LineFeedReplacementEnum.CRLF) As String

        ' Empty text, or text without the replacement character, comes back unchanged and
        ' untrimmed; Nothing throws on Length.
        If Text.Length = 0 Then Return Text

        If Not Text.Contains(STR_ESCAPE_REPLACEMENT_CHAR) Then Return Text

        Dim Regex As Regex
        Dim RepString As String = Nothing

        'Replace line breaks with line feeds
        If LineFeedReplacement = LineFeedReplacementEnum.CRLF Then
            RepString = vbCrLf
        Else
            RepString = " "
        End If

        ' Centre, left and right alignment tags each become RepString, so ␛&lt;L&gt;Line2 turns
        ' into a line break and Line2 in CRLF mode.
        Regex = New Regex("␛&lt;C&gt;")
        Text = Regex.Replace(Text, RepString)

        Regex = New Regex("␛&lt;L&gt;")
        Text = Regex.Replace(Text, RepString)

        Regex = New Regex("␛&lt;R&gt;")
        Text = Regex.Replace(Text, RepString)

        ' The S tag always becomes one space, whatever the mode.
        Regex = New Regex("␛&lt;S&gt;")
        Text = Regex.Replace(Text, " ")

        ' Line feeds already in the text are replaced by RepString as well.
        Regex = New Regex(vbLf)
        Text = Regex.Replace(Text, RepString)

        'Remove specials
        Regex = New Regex("␛&lt;.*?&gt;")
        ' The non-greedy match removes each remaining tag up to its own nearest &gt;, not across
        ' several tags; it must follow the alignment replacements or those tags would be deleted
        ' instead.
        Text = Regex.Replace(Text, "")

        'Replace well-formedness tokens
        Regex = New Regex("&lt;")
        ' Entities are decoded only after tag removal, so a decoded bracket can no longer be taken
        ' as part of a tag.
        Text = Regex.Replace(Text, "<")

        'Replace well-formedness tokens
        Regex = New Regex("&gt;")
        Text = Regex.Replace(Text, ">")

        ' Trim drops line breaks produced by a leading or trailing alignment tag.
        Return Text.Trim
    End Function

    ''' <summary>
    ''' Remove ABML from text
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    Public Shared Function RemoveABML(ByVal text As String) As String
        Dim regex As Regex
        Dim RegexSpecials As String
        Dim RegExStartCentredText As String
        Dim RegExStartLeftText As String
        Dim RegExStartRightText As String

        ' Same steps as RemoveXMLABML but on the raw form with real ESC and literal brackets, as
        ' read back from the editor; there is no early return, so Nothing throws.
        RegExStartCentredText = Strings.Chr(27) & "<C>"
        RegExStartLeftText = Strings.Chr(27) & "<L>"
        RegExStartRightText = Strings.Chr(27) & "<R>"
        RegexSpecials = Strings.Chr(27) & "<.*?>"

        regex = Nothing

        'Replace line breaks with line feeds
        regex = New Regex(RegExStartCentredText)
        ' Alignment tags become the literal text &#10&#13, not real line break characters.
        text = regex.Replace(text, "&#10&#13")
        regex = New Regex(RegExStartLeftText)
        text = regex.Replace(text, "&#10&#13")
        regex = New Regex(RegExStartRightText)
        text = regex.Replace(text, "&#10&#13")

        'Remove specials
        regex = New Regex(RegexSpecials)
        ' Runs after the alignment replacements and removes every other ESC tag up to its nearest
        ' >.
        text = regex.Replace(text, "")

        'remove leading and trailing spaces
        Return text.Trim()
    End Function

    ''' <summary>
    ''' This function is designed to update or degrade the point size in WITHIN a Wp tag. It does not change the tag itself.
    ''' </summary>
    ''' <param name="Text"></param>
    ''' <param name="Upgrade"></param>
    ''' <returns></returns>
    Public Shared Function ConvertPointSize(ByVal Text As String, ByVal Upgrade As Boolean) As String
        ' Scales every point-size tag in stored form: Upgrade multiplies by 0.4 and downgrade
        ' divides by 0.4, both rounded down. Size 25 upgrades to 10 and 10 downgrades to 25, but 7
        ' upgrades to 2, so a round trip can lose size.
        If Text.Length = 0 Then Return Text

        Try
            ' With no tag found the input is returned as is.
            Dim startIndex As Integer() = FindAll("␛&lt;Wp", Text, 0)
            If startIndex.Length = 0 Then Return Text

            Dim sb As New System.Text.StringBuilder
            Dim startReadIndex As Integer = 0

            For i As Integer = 0 To startIndex.Length - 1
                Dim StartOfTag As Integer = startIndex(i)
                Dim EndOfTag As Integer = Text.IndexOf("&gt;", StartOfTag + 1)
                ' The tag prefix is seven characters (replacement character, &lt; and Wp), so the
                ' number runs from there to the next &gt;; a non-numeric size or a missing &gt;
                ' throws into the Catch.
                Dim PointSize = CInt(Text.Substring(StartOfTag + 7, EndOfTag - StartOfTag - 7))

                If Upgrade Then
                    PointSize = CInt(Math.Floor(PointSize * 0.4))
                Else
                    PointSize = CInt(Math.Floor(PointSize / 0.4))
                End If

                ' Copies the text between the previous tag and this one unchanged.
                sb.Append(Text.Substring(startReadIndex, StartOfTag - startReadIndex))

                sb.Append("␛&lt;Wp" & PointSize & "&gt;")

                ' "&gt;" is 4 characters, so copying resumes just past the tag.
                startReadIndex = EndOfTag + 4

                ' After the last tag the rest of the text is appended; earlier passes leave it for
                ' the next copy step.
                If i = startIndex.Length - 1 Then
                    sb.Append(Text.Substring(EndOfTag + 4))
                End If
            Next

            Return sb.ToString()
        Catch ex As Exception
            ' Any failure is logged at debug level and the whole original input is returned, never
            ' a partly converted string.
            m_Logger.Debug(ex.Message)
            Return Text
        End Try
    End Function

    ''' <summary>
    ''' finds all the values of a match string in a searchedstr
    ''' </summary>
    ''' <param name="MatchStr"></param>
    ''' <param name="SearchedStr"></param>
    ''' <param name="StartPos"></param>
    ''' <returns></returns>
    Public Shared Function FindAll(MatchStr As String, SearchedStr As String, StartPos As Integer) As Integer()

        ' Collects every match position from StartPos on, in ascending order. Matches may overlap
        ' because the search resumes one character after each hit, so aa in aaa gives 0 and 1. An
        ' empty array means no match.
        Dim Pos As Integer = -1
        Dim Count As Integer = 0
        Dim IntegerList As New List(Of Integer)

        Do
            ' Ordinal comparison matches the replacement character and entities exactly, with no
            ' culture rules.
            Pos = SearchedStr.IndexOf(MatchStr, StartPos, StringComparison.Ordinal)
            If (Pos > -1) Then
                StartPos = Pos + 1
                Count += 1
                IntegerList.Add(Pos)
            End If

        Loop While (Pos > -1) AndAlso (StartPos < SearchedStr.Length)

        Return IntegerList.ToArray()

    End Function

#End Region

#Region "Private Shared Read Only"

    ''' <summary>
    ''' Empty until set through FontFile; LaunchTextEditor passes it to the editor outside
    ''' plain-text mode.
    ''' </summary>
    Private Shared _FontFile As String = ""

#End Region

#Region "Public Shared Properties"

    Public Shared Property FontFile() As String
        Get
            Return _FontFile
        End Get
        Set(ByVal value As String)
            _FontFile = value
        End Set
    End Property

#End Region

End Class
