' Holds the application's folder path and a helper that translates the visible texts of a
' DevExpress layout through Localisation.Translate.GetScreenText. The helper walks the Items of a
' layout control or group and matches each item, and the control it hosts, by exact type name. It
' then overwrites the text in place with the translated one.
Imports System.Reflection

Module Globals

    Public ApplicationLocation As String = System.IO.Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)

    ''' <summary>
    ''' Only the direct Items of the passed container are visited. A nested group gets its own
    ''' caption translated here, but its items do not unless that group is also passed in. Any other
    ''' container type is left unchanged.
    ''' </summary>
    Friend Sub GetScreenTextsRecurse(ControlContainer As Object)

        Dim LayoutControlGroup As DevExpress.XtraLayout.LayoutControlGroup
        Dim LayoutControlItem As DevExpress.XtraLayout.LayoutControlItem
        Dim LabelControl As DevExpress.XtraEditors.LabelControl
        Dim SimpleLabelItem As DevExpress.XtraLayout.SimpleLabelItem
        Dim CheckEdit As DevExpress.XtraEditors.CheckEdit
        Dim SimpleButton As DevExpress.XtraEditors.SimpleButton
        Dim ComboBoxEdit As DevExpress.XtraEditors.ComboBoxEdit
        Dim ctr As Integer

        ' Matching uses the full runtime type name, so a subclass of a listed control type falls
        ' through with no translation.
        Select Case ControlContainer.GetType.ToString
            Case "DevExpress.XtraLayout.LayoutControl", "DevExpress.XtraLayout.LayoutControlGroup"
                ' ControlContainer is typed Object, so Items is resolved by late binding at run
                ' time.
                For Each item In ControlContainer.Items

                    Select Case (item.GetType.ToString)

                        Case "DevExpress.XtraLayout.LayoutControlGroup"
                            LayoutControlGroup = item
                            LayoutControlGroup.Text = Localisation.Translate.GetScreenText(LayoutControlGroup.Text)

                        Case "DevExpress.XtraLayout.SimpleLabelItem"
                            SimpleLabelItem = item
                            SimpleLabelItem.Text = Localisation.Translate.GetScreenText(SimpleLabelItem.Text)

                        Case "DevExpress.XtraLayout.LayoutControlItem"
                            LayoutControlItem = item
                            LayoutControlItem.Text = Localisation.Translate.GetScreenText(LayoutControlItem.Text)
                            ' A layout item gets its caption translated first, and then the text
                            ' of the control it hosts, depending on that control's type.
                            Select Case LayoutControlItem.Control.GetType.ToString
                                Case "DevExpress.XtraEditors.LabelControl"
                                    LabelControl = LayoutControlItem.Control
                                    LabelControl.Text = Localisation.Translate.GetScreenText(LabelControl.Text)

                                Case "DevExpress.XtraEditors.CheckEdit"
                                    CheckEdit = LayoutControlItem.Control
                                    CheckEdit.Text = Localisation.Translate.GetScreenText(CheckEdit.Text)

                                Case "DevExpress.XtraEditors.SimpleButton"
                                    SimpleButton = LayoutControlItem.Control
                                    SimpleButton.Text = Localisation.Translate.GetScreenText(SimpleButton.Text)

                                Case "DevExpress.XtraEditors.ComboBoxEdit"
                                    ComboBoxEdit = LayoutControlItem.Control
                                    ' Only these four combo boxes have their list entries
                                    ' translated, and any other combo box keeps its items as they
                                    ' are.
                                    If ComboBoxEdit.Name = "ComboBoxEdit_ScaleDoubleClick" _
                                        Or ComboBoxEdit.Name = "ComboBoxEdit_DriverLogging" _
                                        Or ComboBoxEdit.Name = "ComboBoxEdit_EmailType" _
                                        Or ComboBoxEdit.Name = "ComboBoxEdit_LicenseAction" Then
                                        If ComboBoxEdit.Properties.Items.Count > 0 Then
                                            For ctr = 0 To ComboBoxEdit.Properties.Items.Count() - 1
                                                ' Each entry is replaced at the same index, so the
                                                ' order and count of entries stay as they were.
                                                ComboBoxEdit.Properties.Items.Item(ctr) = Localisation.Translate.GetScreenText(ComboBoxEdit.Properties.Items.Item(ctr))
                                            Next
                                        End If
                                    End If
                            End Select
                    End Select

                Next

        End Select

    End Sub

End Module
