Imports GalleNix

''' <summary>The scheduled task manager: lists, adds, edits and deletes the rows of SCHEDULED_TASKS.</summary>
Public Class DialogMXScheduleEditor
    Inherits DialogBase

    Private ReadOnly m_View As DevExpress.XtraGrid.Views.Grid.GridView

    Public Sub New()
        Text = "Scheduled Task Manager"
        m_View = AddGrid()
        AddButton("Close", Nothing, DialogResult.Cancel)
        AddButton("Save", Sub() SaveChanges())
        AddButton("Delete", AddressOf Delete_Click)
        AddButton("Add", AddressOf Add_Click)
        LoadTasks()
    End Sub

    Private Sub LoadTasks()
        SQLCEDatabaseFunctions.DB1Context.Refresh(Objects.RefreshMode.StoreWins, SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS)
        m_View.GridControl.DataSource = New ComponentModel.BindingList(Of SCHEDULED_TASKS)(SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.OrderBy(Function(t) t.ID).ToList())
    End Sub

    ''' <summary>Adds an enabled task of the given type and interval, first run at NextExecution, and saves it.</summary>
    Public Function AddTask(ByVal Type As ScheduledTask.Type, ByVal Interval As ScheduledTask.Interval, ByVal NextExecution As Date) As SCHEDULED_TASKS
        Dim Task As SCHEDULED_TASKS = SCHEDULED_TASKS.CreateSCHEDULED_TASKS(0, Type, Interval, 0, TimeSpan.Zero, NextExecution.Date, NextExecution.TimeOfDay)
        Task.ENABLED = 1
        SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.AddObject(Task)
        SaveChanges()
        Return Task
    End Function

    ''' <summary>Writes the edited, added and deleted tasks to the database and shows them again.</summary>
    Public Sub SaveChanges()
        SQLCEDatabaseFunctions.DB1Context.SaveChanges()
        LoadTasks()
    End Sub

    Private Sub Add_Click(sender As Object, e As EventArgs)
        AddTask(ScheduledTask.Type.CollectTotals, ScheduledTask.Interval.Daily, Date.Today.AddDays(1))
    End Sub

    Private Sub Delete_Click(sender As Object, e As EventArgs)
        Dim Task = TryCast(m_View.GetFocusedRow(), SCHEDULED_TASKS)
        If Task Is Nothing Then Exit Sub
        SQLCEDatabaseFunctions.DB1Context.SCHEDULED_TASKS.DeleteObject(Task)
        SaveChanges()
    End Sub

End Class
