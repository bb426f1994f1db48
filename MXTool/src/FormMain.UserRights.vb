' Shows or hides the main form's bar items according to the logged-in user's rights, then hides
' any submenu left with nothing visible. ApplyUserRights walks every value of
' LoggedInUserRights.SecuredFunctionsEnum and asks IsSecuredFunctionAllowed once for each value.
' It maps the answer to Always or Never visibility on the matching bar items, and for most of them
' passes the same flag to EventSuppressor.SuppressEvents. Two rights carry extra work: the alerts
' right drives GetAlerts and the monitor timer, and the recent-projects right builds the MRU
' manager. HideEmptyBarSubItems must run last because it reads the visibility the loop has just
' set, which is why it sits in the Finally block.
Imports WeifenLuo.WinFormsUI.Docking
Imports GalleNix
Imports Localisation
Imports Database
Imports System.IO.Compression
Imports DevExpress.XtraBars.Docking2010
Imports MXTool.Services.ApplicationServices
Imports MXTool.Configuration

Imports JobManager

Partial Public Class FormMain
    Inherits DevExpress.XtraEditors.XtraForm

#Region "    Methods"

#Region "        Private Methods"

    ''' <summary>
    ''' Applies the current user's rights to the bar layout in one pass. Each handled item's
    ''' visibility is set from the rights alone, so a permitted item is made visible even if
    ''' something else had hidden it before.
    ''' </summary>
    Private Sub ApplyUserRights()

        ' Only NotInitialisedException is caught here. Any other exception goes to the caller, but
        ' the Finally block still tidies empty submenus first. An exception part-way through the
        ' loop leaves the functions not yet reached with whatever visibility they already had.
        Try
            ' The user name is set before the loop, so it is shown even if a later rights check
            ' throws.
            BarStaticItem_Username.Caption = LoggedInUserRights.UserName
            ' Enum.GetValues returns the enum's defined values in ascending numeric order, and the
            ' CType gives a typed array so the loop variable is the enum itself. A value with no
            ' matching Case below falls through the Select and changes nothing. Adding an enum
            ' member without a Case therefore leaves its items at their designer visibility.
            For Each SecuredFunction As LoggedInUserRights.SecuredFunctionsEnum In CType([Enum].GetValues(GetType(LoggedInUserRights.SecuredFunctionsEnum)), LoggedInUserRights.SecuredFunctionsEnum())
                ' This is asked once per function, so the visibility and the flag given to
                ' EventSuppressor agree for all of that function's items.
                Dim HasRight = LoggedInUserRights.IsSecuredFunctionAllowed(SecuredFunction)
                Dim Visibility As DevExpress.XtraBars.BarItemVisibility
                ' The mapping has only two states: allowed gives Always and denied gives Never.
                ' For example, if PluEditor is denied, both PLU editor bar items get Never and
                ' SuppressEvents receives False for each of them.
                If HasRight Then
                    Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Else
                    Visibility = DevExpress.XtraBars.BarItemVisibility.Never
                End If

                ' Each Case lists the bar items tied to one right. Where a right has two items,
                ' such as a button and its _Menu twin, both get the same visibility and the same
                ' SuppressEvents flag.
                Select Case SecuredFunction
                    Case LoggedInUserRights.SecuredFunctionsEnum.CollectTotals
                        BarButtonItem_CollectTotals.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_CollectTotals, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PluEditor
                        BarButtonItem_PLUEditor.Visibility = Visibility
                        BarButtonItem_PE_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PLUEditor, HasRight)
                        EventSuppressor.SuppressEvents(BarButtonItem_PE_Menu, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ReportCentre
                        BarButtonItem_ReportCentre.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ReportCentre, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.MXScheduledTasks
                        BarButtonItem_ScheduledTaskManager.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ScheduledTaskManager, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.DatabaseEditor
                        BarButtonItem_DBE.Visibility = Visibility
                        BarButtonItem_DatabaseEditor_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_DBE, HasRight)
                        EventSuppressor.SuppressEvents(BarButtonItem_DatabaseEditor_Menu, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.TotalsExport
                        BarButtonItem_ExportTotalsToCSV.Visibility = Visibility
                        BarButtonItem_ExportTotalsToExcel.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ExportTotalsToCSV, HasRight)
                        EventSuppressor.SuppressEvents(BarButtonItem_ExportTotalsToExcel, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.TotalsArchive
                        BarButtonItem_ArchiveTotals.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ArchiveTotals, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.TotalsRestore
                        BarButtonItem_RestoreArchive.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_RestoreArchive, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.MXAlerts
                        ' On this branch GetAlerts runs whether or not the right is held; only the
                        ' monitor timer and the two alert items follow HasRight. No SuppressEvents
                        ' call is made for these items.
                        GetAlerts()
                        ' The timer is enabled for users with the right and disabled for users
                        ' without it.
                        Timer_Monitor.Enabled = HasRight
                        BarButtonItem_Alerts.Visibility = Visibility
                        BarStaticItem_SchedulerStatus.Visibility = Visibility

                    Case LoggedInUserRights.SecuredFunctionsEnum.ExcelExport
                        BarButtonItem_ExcelExport.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ExcelExport, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ExcelImport
                        BarButtonItem_ExcelImport.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ExcelImport, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ExcelGenerateBasicSpreadsheet
                        BarButtonItem_BasicExcel.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_BasicExcel, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ExportToMXI
                        BarButtonItem_ExportToMXi.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ExportToMXi, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.EditProjectProperties
                        BarButtonItem_ProjectProperties.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ProjectProperties, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.SaveProject
                        BarButtonItem_Save.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Save, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.NewProject
                        BarButtonItem_New.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_New, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.OpenProject
                        ' The OpenProject right controls BarButtonItem_Restore. The item name
                        ' differs from the right, so search by the right when changing this
                        ' mapping.
                        BarButtonItem_Restore.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Restore, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.MixAndMatchEditor
                        BarButtonItem_MixAndMatch.Visibility = Visibility
                        ' These two items only have their visibility set. SuppressEvents is not
                        ' called for them, unlike most other rights.
                        BarButtonItem_MixAndMatch_Menu.Visibility = Visibility

                    Case LoggedInUserRights.SecuredFunctionsEnum.ShowMRUProjectsMenuItem
                        BarSubItem_RecentProjects.Visibility = Visibility
                        ' The MRU manager is created here only when the recent-projects submenu is
                        ' visible. For users without the right no manager is built on this path,
                        ' so code that reads MRUProjectManager must not assume one exists.
                        If Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                            MRUProjectManager = New MRUItemManager(BarManager_Main, BarSubItem_RecentProjects)
                            ' The handler is attached to the manager just created, so clicks on
                            ' recent-project entries reach MRUItemClicked.
                            AddHandler MRUProjectManager.MRUItemClicked, AddressOf MRUItemClicked
                        End If

                    Case LoggedInUserRights.SecuredFunctionsEnum.ImportFromProject
                        BarButtonItem_MergeProject.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_MergeProject, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ExportProject
                        BarButtonItem_Export.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Export, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ConvertProject
                        BarButtonItem_ConvertData.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ConvertData, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.EmailProject
                        BarButtonItem_Email.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Email, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.KeyboardDesigner
                        ' Only the submenu's visibility changes here. Because it is a BarSubItem,
                        ' HideEmptyBarSubItems can still hide it later if it is visible but none
                        ' of its children are.
                        BarSubItem_KDE.Visibility = Visibility

                    Case LoggedInUserRights.SecuredFunctionsEnum.LabelDesigner
                        ' As with the keyboard designer submenu, only visibility is set and
                        ' SuppressEvents is not called.
                        BarSubItem_LDE.Visibility = Visibility

                    Case LoggedInUserRights.SecuredFunctionsEnum.BarcodeEditor
                        BarButtonItem_Barcode_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Barcode_Menu, HasRight)
                        BarButtonItem_BarcodeEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_BarcodeEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.DiscountEditor
                        BarButtonItem_DiscountEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_DiscountEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.LedgerEditor
                        BarButtonItem_LedgerEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_LedgerEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PaymentTypeEditor
                        BarButtonItem_PaymentTypeEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PaymentTypeEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.EftEditor
                        BarButtonItem_EftEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_EftEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.GroupEditor
                        BarButtonItem_GroupEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_GroupEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.MediaEditor
                        BarButtonItem_MediaManager_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_MediaManager_Menu, HasRight)
                        BarButtonItem_MediaManager.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_MediaManager, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.MessageEditor
                        BarButtonItem_MessageEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_MessageEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.NutrientEditor
                        BarButtonItem_Nutrient_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Nutrient_Menu, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PLUMacroEditor
                        BarButtonItem_PluMacro.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PluMacro, HasRight)
                        BarButtonItem_PluMacro_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PluMacro_Menu, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ScaleSchedulerEditor
                        BarButtonItem_ScaleScheduledTasksMenu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ScaleScheduledTasksMenu,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.SecurityEditor
                        BarButtonItem_SecurityEditor_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_SecurityEditor_Menu,
                                                       HasRight)
                        BarButtonItem_SecurityEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_SecurityEditor,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.FunctionEditor
                        BarButtonItem_FunctionEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_FunctionEditor,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.OperatorEditor
                        BarButtonItem_OperatorEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_OperatorEditor,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.TimePeriodEditor
                        BarButtonItem_TimePeriod_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_TimePeriod_Menu,
                                                       HasRight)
                        BarButtonItem_TimePeriod.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_TimePeriod,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.TraceSchemeEditor
                        BarButtonItem_TraceSchemeEditor_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_TraceSchemeEditor_Menu,
                                                       HasRight)
                        BarButtonItem_TraceSchemeEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_TraceSchemeEditor,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ScheduledTaskEditor
                        BarButtonItem_ScheduledTask_Menu.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ScheduledTask_Menu, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.DepartmentEditor
                        BarButtonItem_DepartmentEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_DepartmentEditor,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.NetworkCenter
                        BarButtonItem_Network.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Network, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.BanDManagement
                        BarButtonItem_BandManagement.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_BandManagement, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.SendChanges
                        BarButtonItem_SendChanges.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_SendChanges, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.RestoreScaleData
                        ' The RestoreScaleData right controls BarButtonItem_Send, not an item
                        ' named after the right.
                        BarButtonItem_Send.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Send, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.AllowFullScreen
                        BarButtonItem_FullScreen.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_FullScreen, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.Preferences
                        BarButtonItem_Preferences.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Preferences, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.JobManager
                        BarButtonItem_JobManager.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_JobManager, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ImportFromFile
                        BarButtonItem_Import.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Import, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ImportFromFileAndDownload
                        BarButtonItem_ImportDownload.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ImportDownload, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.LoadAlertDetails
                        BarButtonItem_LoadAlertDetails.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_LoadAlertDetails, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.LoadDiagnostics
                        BarButtonItem_DiagsLogsViewer.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_DiagsLogsViewer, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.LoadAssetInfo
                        BarButtonItem_LoadAssetInformation.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_LoadAssetInformation, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.Ping
                        BarButtonItem_Ping.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Ping, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ImportFromScale
                        BarButtonItem_MergeScale.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_MergeScale, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ResetChangeFlags
                        BarButtonItem_ResetChangeFlags.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ResetChangeFlags, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PurgeDeletions
                        BarButtonItem_PurgeDeletions.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PurgeDeletions, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.DeleteAllData
                        BarButtonItem_DeleteAllData.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_DeleteAllData, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ImportFailedTotals
                        BarButtonItem_ImportFailedTotals.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ImportFailedTotals, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.EmailApplicationLogs
                        BarButtonItem_EmailLogs.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_EmailLogs, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.RoleEditor
                        BarButtonItem_Role.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_Role, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PeerDataManagement
                        ' This right gates a whole submenu. When it is denied the submenu is set
                        ' to Never, and HideEmptyBarSubItems then skips it without examining its
                        ' children.
                        BarSubItem_PeerDataManagement.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarSubItem_PeerDataManagement,
                                                       HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.PrintDataEditor
                        BarButtonItem_PrintDataEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_PrintDataEditor,
                                                       HasRight)
                    Case LoggedInUserRights.SecuredFunctionsEnum.BinEditor
                        BarButtonItem_BinEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_BinEditor, HasRight)

                    Case LoggedInUserRights.SecuredFunctionsEnum.ContainerEditor
                        BarButtonItem_ContainerEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ContainerEditor, HasRight)
                    Case LoggedInUserRights.SecuredFunctionsEnum.OperatingModeEditor
                        BarButtonItem_OperatingModeEditor.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_OperatingModeEditor, HasRight)
                    Case LoggedInUserRights.SecuredFunctionsEnum.TaxRateEditor
                        ' TaxRateEditor maps only to the _Other item.
                        BarButtonItem_TaxRateEditor_Other.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_TaxRateEditor_Other, HasRight)
                    Case LoggedInUserRights.SecuredFunctionsEnum.ElectronicShelfLabelEditor
                        BarButtonItem_ESL.Visibility = Visibility
                        EventSuppressor.SuppressEvents(BarButtonItem_ESL, HasRight)

                End Select
            Next
            ' These two items are set after the loop, so no right can show them and they are
            ' hidden for every user. If the loop throws, this line is skipped and the two items
            ' keep their earlier visibility.
            BarSubItem_Debug.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            BarButtonItem_UserRoles.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        Catch ex As NotInitialisedException
            ' The message is shown to the user and execution continues into Finally instead of the
            ' error propagating. The bar can therefore be left partly updated.
            MsgBox(ex.Message)
        Finally
            ' This runs whether or not the loop completed, and after all item visibility has been
            ' set, because the empty-submenu check depends on that final state.
            HideEmptyBarSubItems()
        End Try

    End Sub
    ''' <summary>
    ''' Starts the check from every item registered with the main bar manager, not just top-level
    ''' ones. Nested submenus are reached both here and through recursion. A second visit does
    ''' nothing, because a submenu already set to Never is skipped.
    ''' </summary>
    Private Sub HideEmptyBarSubItems()
        For Each Item As DevExpress.XtraBars.BarItem In BarManager_Main.Items
            ' This is an exact type comparison: classes derived from BarSubItem do not match and
            ' are never hidden by this pass.
            If Item.GetType Is GetType(DevExpress.XtraBars.BarSubItem) Then
                HideEmptyBarSubItems(CType(Item, DevExpress.XtraBars.BarSubItem))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Hides SubItem when none of its links point at an Always-visible item, after first doing the
    ''' same for its nested submenus. Example: menu A holds button X (Never) and submenu B, which
    ''' holds only button Y (Never). The recursion sets B to Never; then A finds both X and B
    ''' non-visible and is hidden too. A submenu with no links at all is hidden as well.
    ''' </summary>
    Private Sub HideEmptyBarSubItems(SubItem As DevExpress.XtraBars.BarSubItem)
        ' A submenu that is not Always is left untouched and its children are not examined, so a
        ' submenu hidden by rights stays as it is.
        If SubItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
            ' Nested submenus are processed before the check below so that check sees their final
            ' state. Checking the parent first could leave it shown over an empty branch.
            For Each Link As DevExpress.XtraBars.BarItemLink In SubItem.ItemLinks
                ' Link.Item is the BarItem behind the link, so its visibility is the item's own
                ' setting rather than a per-link one.
                Dim Item As DevExpress.XtraBars.BarItem = Link.Item
                If Item.GetType Is GetType(DevExpress.XtraBars.BarSubItem) Then
                    HideEmptyBarSubItems(CType(Item, DevExpress.XtraBars.BarSubItem))
                End If
            Next
            ' One visible link is enough to keep the submenu, so the loop returns at the first one
            ' found.
            For Each Link As DevExpress.XtraBars.BarItemLink In SubItem.ItemLinks
                ' Only Always counts as visible here; any other BarItemVisibility value is treated
                ' as hidden for this check.
                If Link.Item.Visibility = DevExpress.XtraBars.BarItemVisibility.Always Then
                    Return
                End If
            Next
            ' This is reached only when every link's item is not Always, or when the submenu has
            ' no links.
            SubItem.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If
    End Sub
#End Region
#End Region

End Class
