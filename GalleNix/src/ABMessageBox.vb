Imports Localisation

''' <summary>
''' The program's message box. Show translates the text and the caption through Translate.GetScreenText;
''' ShowNoTranslate shows them as given (for texts already translated or formatted).
''' </summary>
Public Class ABMessageBox

    ''' <summary>
    ''' No owner is passed. Both the text and the caption go through Translate.GetScreenText,
    ''' including the empty default caption, before the untranslated overload shows them.
    ''' </summary>
    Public Shared Function Show(Text As String, Optional Caption As String = "", Optional Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional Icon As MessageBoxIcon = MessageBoxIcon.None, Optional DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Return ShowNoTranslate(CType(Nothing, IWin32Window), Translate.GetScreenText(Text), Translate.GetScreenText(Caption), Buttons, Icon, DefaultButton)
    End Function

    ''' <summary>
    ''' Works like the overload above, but the box is owned by Owner and so is modal to that window.
    ''' </summary>
    Public Shared Function Show(Owner As IWin32Window, Text As String, Optional Caption As String = "", Optional Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional Icon As MessageBoxIcon = MessageBoxIcon.None, Optional DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Return ShowNoTranslate(Owner, Translate.GetScreenText(Text), Translate.GetScreenText(Caption), Buttons, Icon, DefaultButton)
    End Function

    ''' <summary>
    ''' The CType on Nothing makes the call pick the owner overload rather than this one, since a
    ''' bare Nothing could also match the String Text parameter.
    ''' </summary>
    Public Shared Function ShowNoTranslate(Text As String, Optional Caption As String = "", Optional Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional Icon As MessageBoxIcon = MessageBoxIcon.None, Optional DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Return ShowNoTranslate(CType(Nothing, IWin32Window), Text, Caption, Buttons, Icon, DefaultButton)
    End Function

    ''' <summary>
    ''' Every overload ends here: this is the only one that calls MessageBox.Show, and it returns
    ''' the button the user pressed.
    ''' </summary>
    Public Shared Function ShowNoTranslate(Owner As IWin32Window, Text As String, Optional Caption As String = "", Optional Buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional Icon As MessageBoxIcon = MessageBoxIcon.None, Optional DefaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
        Return MessageBox.Show(Owner, Text, Caption, Buttons, Icon, DefaultButton)
    End Function

End Class
