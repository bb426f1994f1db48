' A dialog shows a list of failed totals-processing records in a grid and makes their values
' readable. The constructor binds the list and translates the screen texts. Grid events then
' shorten file paths to names, show exception messages in the cell and the row preview, and label
' the failure kind. The failure-kind group headers depend on the import flag passed to the
' constructor, which stays fixed for the dialog's lifetime.
Imports DBCommon
Imports DBCommon.MSSQL

Public Class DialogFailedTotalsDetails
    ''' <summary>
    ''' Set once in the constructor and read only when drawing group rows of the failure-kind
    ''' column.
    ''' </summary>
    Private ReadOnly m_Importing As Boolean

    Public Sub New(Failures As List(Of JobManager.Objects.FailedTotalsProcessingInfo), Importing As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        m_Importing = Importing

        ' Add any initialization after the InitializeComponent() call.
        Me.GridControl_Main.DataSource = Failures
        GetScreenTexts()
    End Sub

    Private Sub DialogFailedTotalsDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Column widths are fitted on Load, after the constructor has bound the data, so they fit
        ' the actual failure rows.
        Me.GridView_Main.BestFitColumns()
    End Sub

    Private Sub GridView_Main_CalcPreviewText(sender As Object, e As DevExpress.XtraGrid.Views.Grid.CalcPreviewTextEventArgs) Handles GridView_Main.CalcPreviewText
        Try
            ' Handles that are not data rows give Nothing, which the checks below skip; any
            ' exception is swallowed, so a bad row leaves its preview unchanged instead of
            ' interrupting drawing.
            Dim Info As JobManager.Objects.FailedTotalsProcessingInfo = Me.GridView_Main.GetRow(e.RowHandle)
            If Info IsNot Nothing Then
                If Info.Error IsNot Nothing Then
                    e.PreviewText = Info.Error.Message
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub GridView_Main_CustomColumnDisplayText(sender As Object, e As DevExpress.XtraGrid.Views.Base.CustomColumnDisplayTextEventArgs) Handles GridView_Main.CustomColumnDisplayText
        Select Case e.Column.FieldName
            Case colFilename.FieldName
                ' Only the name part of the stored path is shown, e.g. C:\Totals\day1.tot displays
                ' as day1.tot.
                e.DisplayText = System.IO.Path.GetFileName(e.Value)
            Case colException.FieldName
                If e.Value IsNot Nothing Then
                    ' With no exception stored, the cell keeps its default display text.
                    e.DisplayText = CType(e.Value, Exception).Message
                End If
            Case colIsReprocessingFailure.FieldName
                If e.Value = True Then
                    e.DisplayText = Localisation.Translate.GetScreenText("Reprocessing Failure")
                Else
                    e.DisplayText = Localisation.Translate.GetScreenText("Failure")
                End If
            Case colLastProcessedTableName.FieldName
        End Select
    End Sub

    Private Sub GridView_Main_CustomDrawGroupRow(sender As Object, e As DevExpress.XtraGrid.Views.Base.RowObjectCustomDrawEventArgs) Handles GridView_Main.CustomDrawGroupRow
        Dim info = CType(e.Info, DevExpress.XtraGrid.Views.Grid.ViewInfo.GridGroupRowInfo)
        ' Only group rows of the failure-kind column are relabelled; grouping by any other column
        ' keeps the grid's default header.
        If info.Column Is colIsReprocessingFailure Then
            If Not m_Importing Then
                ' When not importing, the two groups separate files retried from earlier failures
                ' from failures of the current session; when importing, every group gets the same
                ' label.
                If info.EditValue = True Then
                    info.GroupText = Localisation.Translate.GetScreenText("Totals Files From Previous Failures")
                Else
                    info.GroupText = Localisation.Translate.GetScreenText("Current Communications Session")
                End If
            Else
                info.GroupText = Localisation.Translate.GetScreenText("Import failures")
            End If
        End If

    End Sub

    Private Sub GetScreenTexts()
        ' Form Text:
        Me.Text = Localisation.Translate.GetScreenText(Me.Text)

        ' The layout control's children are translated recursively, after the window title, which
        ' uses its own designer text as the lookup key.
        Globals.GetScreenTextsRecurse(Me.LayoutControl_Errors)
    End Sub

End Class
