' The data menu's table dialogs (EditorManager.Edit...): each is DialogSecondaryDataEdtior over the
' table(s) of the project database (Common.DB) that its name gives.

Public Class DialogDepartmentEdtior
    Inherits DialogSecondaryDataEdtior
    ''' <summary>
    ''' Each dialog here sets only the title and the table or tables the base class edits;
    ''' everything else is inherited.
    ''' </summary>
    Public Sub New()
        MyBase.New("Departments", Common.DB.GetDepartmentTable())
    End Sub
End Class

Public Class DialogDiscountEdtior
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Discounts", Common.DB.GetDiscountTable())
    End Sub
End Class

Public Class DialogGroupEdtior
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Groups", Common.DB.GetGroupTable())
    End Sub
End Class

Public Class DialogFunctionEdtior
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Functions", Common.DB.GetFunctionTable())
    End Sub
End Class

''' <summary>The scale's own scheduled tasks (table SCHED), sent to the scales with the data.</summary>
Public Class DialogScheduleEdtior
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Scale Scheduled Tasks", Common.DB.GetScheduleTable())
    End Sub
End Class

Public Class DialogPaymentEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Payments", Common.DB.GetPaymentTypeTable())
    End Sub
End Class

Public Class DialogEftEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("EFT", Common.DB.GetEftTable())
    End Sub
End Class

Public Class DialogLedgerEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Ledgers", Common.DB.GetLedgerTable())
    End Sub
End Class

Public Class DialogTimePeriodEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Time Periods", Common.DB.GetTimePeriodTable())
    End Sub
End Class

Public Class DialogBarcodeEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Barcodes", Common.DB.GetBarcodeTable())
    End Sub
End Class

Public Class DialogNutrientEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Nutrients", Common.DB.GetNutrientDefinitionTable())
    End Sub
End Class

Public Class DialogPackRunEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Pack Runs", Common.DB.GetPackRunTable())
    End Sub
End Class

Public Class DialogContainerEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Containers", Common.DB.GetContainerTable())
    End Sub
End Class

Public Class DialogPrintDataEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Print Data", Common.DB.GetPrintDataTable())
    End Sub
End Class

Public Class DialogOperatingModeEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Operating Modes", Common.DB.GetOperatingModesTable())
    End Sub
End Class

Public Class DialogElectronicShelfLabelEditor
    Inherits DialogSecondaryDataEdtior
    Public Sub New()
        MyBase.New("Electronic Shelf Labels", Common.DB.GetElectronicShelfLabelTable())
    End Sub
End Class

''' <summary>Offers (mix and match with their groups and items) or PLU macros.</summary>
Public Class DialogMixAndMatchEditor
    Inherits DialogSecondaryDataEdtior

    ''' <summary>
    ''' Chooses both the title and the set of tables passed to the base: Mix edits three related
    ''' tables together, Macro edits one.
    ''' </summary>
    Public Enum Mode
        Mix
        Macro
    End Enum

    Public Sub New(ByVal EditMode As Mode)
        ' Mode.Mix gives "Offers Centre" over the offers, qualifying-group and items-in-group
        ' tables, in that order. Mode.Macro gives "PLU Macros" over the PLU macro table alone. Any
        ' other value also takes the Macro branch, because both tests only compare against Mix.
        MyBase.New(If(EditMode = Mode.Mix, "Offers Centre", "PLU Macros"),
                   If(EditMode = Mode.Mix, {Common.DB.GetOffersTable(), Common.DB.GetOffersQualifyingGroupTable(), Common.DB.GetOffersProductItemsInGroupTable()}, {Common.DB.GetPluMacroTable()}))
    End Sub
End Class

''' <summary>Messages (texts) of the products; a category (STTID) other than 0 shows and adds only that category's.</summary>
Public Class DialogMessageEdtior
    Inherits DialogSecondaryDataEdtior

    ''' <summary>
    ''' Only the ShowDialog overload below sets this, so it starts at 0 (no category) and otherwise
    ''' keeps the last value given; AddRecord reads it.
    ''' </summary>
    Private m_Category As Integer

    Public Sub New()
        MyBase.New("Messages", Common.DB.GetMessageTable())
    End Sub

    ''' <summary>
    ''' Example: with Category 3 and an STTID column whose long name is L, the first editor's filter
    ''' becomes "[L] = 3", which TableEditor.RowFilter then ANDs with its own not-deleted filter.
    ''' Category 0, or a table with no STTID column, leaves the filter unchanged and shows every
    ''' message.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal Category As Integer) As DialogResult
        m_Category = Category
        Dim CategoryColumn As String = Editors(0).Table.GetColumnLongName("STTID")
        ' The filter names the column by its long name because the DataView filters over the
        ' table's column names; the brackets let that name contain characters a bare DataView
        ' column reference can't.
        If Category <> 0 AndAlso CategoryColumn IsNot Nothing Then Editors(0).RowFilter = String.Format("[{0}] = {1}", CategoryColumn, Category)
        Return ShowDialog(Owner)
    End Function

    ''' <summary>
    ''' New messages get the category the dialog was opened with, so they stay visible under its
    ''' filter.
    ''' </summary>
    Protected Overrides Function AddRecord() As DataRow
        If m_Category = 0 OrElse Editors(0).Table.GetColumn("STTID") Is Nothing Then Return MyBase.AddRecord()
        ' The preset is given by the short name "STTID"; the editor's AddRecord fills in the other
        ' columns' defaults and the key.
        Return CurrentEditor.AddRecord(New Dictionary(Of String, Object) From {{"STTID", m_Category}})
    End Function
End Class
