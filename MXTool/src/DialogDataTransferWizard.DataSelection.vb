' Fills the data-selection pages of the transfer wizard and turns the user's choices into table
' names for the transfer. GetProjectData resets the checked lists and thumbnail panels, saves
' pending database changes and reloads from SQL. It then calls GetDatabaseTables, GetMediaTables,
' GetConfigurationTables and GetDesigns in that order to refill them. Which tables and designs
' appear depends on m_CommunicationType, which every method here reads. PopulateReviewTreeList
' mirrors the checked items into fixed branches of the review tree, and
' GetListOfSelectedTableNames reads the same controls to build the final list, always from the
' first database design of the current project.
Imports System.IO

Partial Public Class DialogDataTransferWizard
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Constants"
#End Region
#Region "Enumerations"
#End Region
#Region "Members"

#End Region

#Region "Supporting Functions"

    ''' <summary>
    ''' Builds the list group by group in a fixed order: database, optional, configuration, keyboard
    ''' design table, label design table, media. No de-duplication is done, so a name can appear
    ''' more than once if it is reached through two routes.
    ''' </summary>
    Private Function GetListOfSelectedTableNames() As List(Of String)
        Dim retVal As New List(Of String)

        ' Need to add PLUBAND table every time PLU is added.
        Dim pluTable As Database.MXTable = Globals.CurrentProject.DatabaseDesigns.Item(0).Database.GetTableByShortName("PLU")
        Dim plubandTable As Database.MXTable = Globals.CurrentProject.DatabaseDesigns.Item(0).Database.GetTableByShortName("PLUBAND")

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_DATABASE).CheckState = CheckState.Checked Then
            ' Database
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Database.CheckedItems
                retVal.Add(CStr(item.Value))
                ' When sending (Send or SendChanges), PLUBAND is inserted directly after PLU. For
                ' example, checked items PLU and DEPT give PLU, PLUBAND, DEPT.
                If item.Value = pluTable.TableName AndAlso (m_CommunicationType = CommunicationTypeEnum.Send Or m_CommunicationType = CommunicationTypeEnum.SendChanges) Then
                    retVal.Add(plubandTable.TableName)
                End If
            Next
        End If

        ' All the changes for PLU related tables should be resent based on the optional selections.
        If m_CommunicationType = CommunicationTypeEnum.SendChanges Then
            ' This changes the UI as a side effect: in SendChanges mode every optional item is
            ' re-checked, overriding any uncheck by the user, before the items are read below.
            CheckAllItems(CheckedListBoxControl_OptionalData, CheckState.Checked)
        End If

        ' Optional Data
        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_OptionalData.CheckedItems
            ' Optional items are added whether or not the Database data type is checked, unlike
            ' the other groups.
            retVal.Add(CStr(item.Value))
        Next

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_CONFIGURATION).CheckState = CheckState.Checked Then
            ' Configuration
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Configuration.CheckedItems
                retVal.Add(CStr(item.Value))
            Next
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_KEYBOARD_DESIGNS).CheckState = CheckState.Checked Then
            ' Keyboard designs
            Dim kbDesignTable As Database.MXTable = Globals.CurrentProject.DatabaseDesigns.Item(0).Database.GetKeyboardDesignTable
            ' Keyboard designs add only the single keyboard design table, and only when it exists;
            ' which thumbnails are selected does not change this list.
            If kbDesignTable IsNot Nothing Then _
                retVal.Add(Globals.CurrentProject.DatabaseDesigns.Item(0).Database.GetKeyboardDesignTable.TableName)
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_LABEL_DESIGNS).CheckState = CheckState.Checked Then
            ' Label designs
            retVal.Add(Globals.CurrentProject.DatabaseDesigns.Item(0).Database.GetLabelDesignTable.TableName)
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_MEDIA).CheckState = CheckState.Checked Then
            ' media
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Media.CheckedItems
                retVal.Add(CStr(item.Value))
            Next
        End If

        Return retVal
    End Function

    ''' <summary>
    ''' Clears only the children and keeps the root nodes, which are then addressed by position: 0
    ''' database, 1 configuration, 2 media, 3 keyboard, 4 label, 5 optional. The tree's root order
    ''' must match these indices. Each child uses the item value as both key and text.
    ''' </summary>
    Private Sub PopulateReviewTreeList()
        Dim rootNode As TreeNode
        For Each rootNode In TreeView_Review.Nodes
            rootNode.Nodes.Clear()
        Next

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_DATABASE).CheckState = CheckState.Checked Then
            ' database
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Database.CheckedItems
                TreeView_Review.Nodes(0).Nodes.Add(CStr(item.Value), CStr(item.Value), CInt(Images.Target), CInt(Images.Target))
            Next
        End If

        For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_OptionalData.CheckedItems
            TreeView_Review.Nodes(5).Nodes.Add(CStr(item.Value), CStr(item.Value), CInt(Images.Target), CInt(Images.Target))
        Next

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_CONFIGURATION).CheckState = CheckState.Checked Then
            ' configuration
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Configuration.CheckedItems
                ' Configuration entries are shown only in Receive and ReceiveAutomatic modes, so
                ' in send modes branch 1 stays empty.
                If m_CommunicationType = CommunicationTypeEnum.Receive Or m_CommunicationType = CommunicationTypeEnum.ReceiveAutomatic Then
                    TreeView_Review.Nodes(1).Nodes.Add(CStr(item.Value), CStr(item.Value), CInt(Images.Target), CInt(Images.Target))
                End If
            Next
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_KEYBOARD_DESIGNS).CheckState = CheckState.Checked Then
            ' keyboard designs
            For Each ctrl As GalleNix.Thumbnail In MXFlowLayoutPanel_Keyboards.Controls
                ' A FixedSingle border marks a selected thumbnail. Node text is the file name
                ' without its extension: "Designs\Main.kbd" gives "Main".
                If ctrl.BorderStyle = BorderStyle.FixedSingle Then _
                    TreeView_Review.Nodes(3).Nodes.Add(IO.Path.GetFileNameWithoutExtension(ctrl.Filename), IO.Path.GetFileNameWithoutExtension(ctrl.Filename), CInt(Images.Target), CInt(Images.Target))
            Next
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_LABEL_DESIGNS).CheckState = CheckState.Checked Then
            ' label designs
            For Each ctrl In MXFlowLayoutPanel_Labels.Controls
                ' The loop variable is untyped here, so it is cast to read the border while
                ' Filename is read late-bound.
                If DirectCast(ctrl, GalleNix.Thumbnail).BorderStyle = BorderStyle.FixedSingle Then _
                 TreeView_Review.Nodes(4).Nodes.Add(IO.Path.GetFileNameWithoutExtension(CStr(ctrl.Filename)), IO.Path.GetFileNameWithoutExtension(CStr(ctrl.Filename)), CInt(Images.Target), CInt(Images.Target))
            Next
        End If

        If CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_MEDIA).CheckState = CheckState.Checked Then
            ' media
            For Each item As DevExpress.XtraEditors.Controls.CheckedListBoxItem In CheckedListBoxControl_Media.CheckedItems
                TreeView_Review.Nodes(2).Nodes.Add(CStr(item.Value), CStr(item.Value), CInt(Images.Target), CInt(Images.Target))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Must run before the selection pages are used, since it clears and rebuilds every list that
    ''' the other methods read.
    ''' </summary>
    Private Sub GetProjectData()
        CheckedListBoxControl_Database.Items.Clear()
        CheckedListBoxControl_OptionalData.Items.Clear()
        CheckedListBoxControl_Media.Items.Clear()
        CheckedListBoxControl_Configuration.Items.Clear()
        ' The controls are copied with ToList before disposing because disposing a control removes
        ' it from its parent's collection, which would otherwise change the collection during
        ' enumeration.
        For Each ctrl As Control In MXFlowLayoutPanel_Keyboards.Controls.Cast(Of Control).ToList()
            ctrl.Dispose()
        Next
        MXFlowLayoutPanel_Keyboards.Controls.Clear()
        For Each ctrl As Control In MXFlowLayoutPanel_Labels.Controls.Cast(Of Control).ToList()
            ctrl.Dispose()
        Next
        MXFlowLayoutPanel_Labels.Controls.Clear()

        ' Pending edits are saved first so the reload below does not replace them with the stored
        ' data.
        If Globals.CurrentProject.DatabaseDesigns.Item(0).Database.HasChanges() Then
            m_Logger.Debug("Saving database")
            Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Save(False)
        End If

        ' Reloading makes the tables listed below reflect the current SQL data.
        Globals.CurrentProject.DatabaseDesigns.Item(0).Database.LoadDataFromSQLDatabase()

        ' Set the everything item.
        CheckedListBoxControl_DataTypes.Items.Item(STR_DATA_TYPE_EVERYTHING).CheckState = CheckState.Checked

        ' GetDatabaseTables also fills the optional list, which is why that list was cleared above
        ' together with the others.
        GetDatabaseTables()

        GetMediaTables()

        GetConfigurationTables()

        GetDesigns()
    End Sub

    ''' <summary>
    ''' In send modes every table except CATPOS is listed; otherwise only tables whose
    ''' MachineOrSystem is "MACH" are listed. Both are sorted by translated name. Each item stores
    ''' the table name as its value and shows the translated name.
    ''' </summary>
    Private Sub GetDatabaseTables()
        m_Logger.Debug("Getting database tables")

        Dim listOfTables As List(Of Database.MXTable)
        If m_CommunicationType = CommunicationTypeEnum.Send Or m_CommunicationType = CommunicationTypeEnum.SendChanges Then
            ' Do this for everything in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.ExtendedProperties.Item("ShortName") <> "CATPOS"
                           Order By db.TableNameTranslated
                           Select db).ToList
        Else
            ' Do this for machine (mx) tables in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.MachineOrSystem = "MACH"
                           Order By db.TableNameTranslated
                           Select db).ToList
        End If


        For Each mxTable As Database.MXTable In listOfTables
            Dim item As New DevExpress.XtraEditors.Controls.CheckedListBoxItem(mxTable.TableName, mxTable.TableNameTranslated, CheckState.Checked, True)

            ' These tables should default to unchecked and be moved to Optional Data
            Select Case mxTable.ShortName
                ' PLUDATES and LPC are routed to the optional list unchecked. All other tables go
                ' to the database list checked, which simply restates the state the constructor
                ' already set.
                Case "PLUDATES", "LPC"
                    item.CheckState = CheckState.Unchecked
                    CheckedListBoxControl_OptionalData.Items.Add(item)
                Case Else
                    item.CheckState = CheckState.Checked
                    CheckedListBoxControl_Database.Items.Add(item)
            End Select
        Next

        ' Hides the optional group when neither PLUDATES nor LPC was found.
        If CheckedListBoxControl_OptionalData.Items.Count = 0 Then LayoutControlGroup_OptionalData.HideToCustomization()
    End Sub

    Private Sub GetMediaTables()
        m_Logger.Debug("Getting media tables")

        Dim listOfTables As List(Of Database.MXTable)
        ' Both branches select only CATPOS tables. The Send branch upper-cases with a
        ' null-conditional, so a lowercase "catpos" matches and a missing ShortName yields
        ' Nothing. The other branch needs an exact match. SendChanges takes the Else branch here,
        ' unlike in GetDatabaseTables.
        If m_CommunicationType = CommunicationTypeEnum.Send Then
            ' Do this for everything in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.ExtendedProperties.Item("ShortName")?.ToUpper = "CATPOS"
                           Order By db.TableNameTranslated
                           Select db).ToList
        Else
            ' Do this for machine (mx) tables in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.ExtendedProperties.Item("ShortName") = "CATPOS"
                           Order By db.TableNameTranslated
                           Select db).ToList
        End If

        For Each mxTable As Database.MXTable In listOfTables
            CheckedListBoxControl_Media.Items.Add(mxTable.TableName, mxTable.TableNameTranslated, CheckState.Checked, True)
        Next
    End Sub

    Private Sub GetConfigurationTables()
        m_Logger.Debug("Getting configuration tables")

        Dim listOfTables As List(Of Database.MXTable)
        ' Send lists tables that are neither CATPOS nor MACH. Every other mode, SendChanges
        ' included, lists only MACH tables, so in receive modes those tables appear in both the
        ' database and configuration lists.
        If m_CommunicationType = CommunicationTypeEnum.Send Then
            ' Do this for everything in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.ExtendedProperties.Item("ShortName")?.ToUpper <> "CATPOS" AndAlso db.MachineOrSystem <> "MACH"
                           Order By db.TableNameTranslated
                           Select db).ToList
        Else
            ' Do this for machine (mx) tables in the database.
            listOfTables = (From db As Database.MXTable In Globals.CurrentProject.DatabaseDesigns.Item(0).Database.Tables
                           Where db.MachineOrSystem = "MACH"
                           Order By db.TableNameTranslated
                           Select db).ToList
        End If


        Dim itemIndex As Integer
        For Each mxTable As Database.MXTable In listOfTables
            ' Items.Add returns the new item's index, which is used to adjust that same item just
            ' below.
            itemIndex = CheckedListBoxControl_Configuration.Items.Add(mxTable.TableName, mxTable.TableNameTranslated, CheckState.Checked, True)

            ' It doesn't make sense that an MX install comes from the barcode or the RTL system
            If (m_CommunicationType = CommunicationTypeEnum.Receive Or m_CommunicationType = CommunicationTypeEnum.ReceiveAutomatic) _
                And (mxTable.ShortName = "MACH" Or mxTable.ShortName = "SYS" Or mxTable.ShortName = "SS") Then
                ' When receiving, MACH, SYS and SS entries are unchecked and disabled so the user
                ' cannot select them.
                CheckedListBoxControl_Configuration.Items(itemIndex).CheckState = CheckState.Unchecked
                CheckedListBoxControl_Configuration.Items(itemIndex).Enabled = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only the Send mode fills the design panels; in every other mode they stay empty, so the
    ''' review tree's keyboard and label branches stay empty too. Deleted designs are skipped. Each
    ''' thumbnail starts at 128 by 128 with the FixedSingle border that PopulateReviewTreeList reads
    ''' as selected, and clicks are routed to PreviewThumb_MouseClick.
    ''' </summary>
    Private Sub GetDesigns()
        If m_CommunicationType = CommunicationTypeEnum.Send Then
            ' Only send screens

            m_Logger.Debug("Getting designs tables")

            ' Keyboards
            For Each designFile As KeyboardDesignFile In Globals.CurrentProject.KeyboardDesigns
                If designFile.State = DesignFileBase.DesignStateEnum.Deleted Then Continue For

                Dim thumb As New GalleNix.Thumbnail
                AddHandler thumb.MouseClick, AddressOf PreviewThumb_MouseClick
                With thumb
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = Color.LightBlue
                    .Filename = designFile.Filename
                    .Caption = designFile.Name
                    .Size = New System.Drawing.Size(128, 128)
                    .ThumbnailImage = designFile.Thumbnail
                End With
                MXFlowLayoutPanel_Keyboards.Controls.Add(thumb)
                ' Refreshes the thumbnail just added, the last control, so it paints at once.
                MXFlowLayoutPanel_Keyboards.Controls.Item(MXFlowLayoutPanel_Keyboards.Controls.Count - 1).Refresh()
            Next

            ' Labels
            For Each designFile As LabelDesignFile In Globals.CurrentProject.LabelDesigns
                If designFile.State = DesignFileBase.DesignStateEnum.Deleted Then Continue For

                Dim thumb As New GalleNix.Thumbnail
                AddHandler thumb.MouseClick, AddressOf PreviewThumb_MouseClick
                With thumb
                    .BorderStyle = BorderStyle.FixedSingle
                    .BackColor = Color.LightBlue
                    .Filename = designFile.Filename
                    .Caption = designFile.Name
                    .Size = New System.Drawing.Size(128, 128)
                    .ThumbnailImage = designFile.Thumbnail
                End With
                MXFlowLayoutPanel_Labels.Controls.Add(thumb)
                MXFlowLayoutPanel_Labels.Controls.Item(MXFlowLayoutPanel_Labels.Controls.Count - 1).Refresh()
            Next
        End If
    End Sub

#End Region
End Class
