Imports System.Data.SqlClient
Imports DevExpress.XtraEditors
Imports GalleNix
Imports WeifenLuo.WinFormsUI.Docking

''' <summary>
''' The Report Centre (needs its own licence, feature 42): the totals collected from the scales,
''' one totals table over a date range, read from the ZALVIRIO database. "Collect Totals" asks the
''' host to collect from every scale that totalises (DoCommunications) and shows the result.
''' </summary>
Public Class FormReportCentre
    Inherits DockContent

    Public Event DoCommunications As DialogNetworkEditor.DoCommunicationsEventHandler

    ''' <summary>The totals tables of ZALVIRIO.</summary>
    Private Shared ReadOnly TotalsTables As String() = {"PLUTOT", "DTOT", "GTOT", "LGTOT", "HTOT", "MCTOT", "OTOT", "PTOT", "PRTOT", "SCTOT", "TAXTOT", "TRCTOT", "VTOT", "OFTOT", "ACTOT", "CNTOT"}
    Private ReadOnly m_Table As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 120}
    Private ReadOnly m_From As New DateTimePicker With {.Width = 130}
    Private ReadOnly m_To As New DateTimePicker With {.Width = 130}
    Private ReadOnly m_Grid As New DevExpress.XtraGrid.GridControl With {.Dock = DockStyle.Fill}

    ''' <summary>Throws InvalidLicenseException when no Report Centre licence is found (the activation wizard is offered first).</summary>
    Public Sub New()
        If License.CheckLicense2(True, CInt(License.STR_FEATURE_CODE_REPORT_CENTRE), License.COMPONENT_GENERIC_STR, False).LicenseType = LicenseTypeEnum.None Then
            Throw New InvalidLicenseException("The Report Centre is not licensed")
        End If
        Text = "Report Centre"
        m_Table.Items.AddRange(TotalsTables)
        m_Table.SelectedIndex = 0
        m_From.Value = Date.Today.AddDays(-7)
        m_To.Value = Date.Today
        Dim ToolBar As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 34, .Padding = New Padding(2)}
        Dim ShowButton As New SimpleButton With {.Text = "Show", .Width = 100}
        Dim Collect As New SimpleButton With {.Text = "Collect Totals", .Width = 100}
        AddHandler ShowButton.Click, Sub() ShowTotals(CStr(m_Table.SelectedItem), m_From.Value.Date, m_To.Value.Date.AddDays(1))
        AddHandler Collect.Click, Sub() CollectTotals()
        ToolBar.Controls.AddRange({m_Table, m_From, m_To, ShowButton, Collect})
        Controls.Add(m_Grid)
        Controls.Add(ToolBar)
    End Sub

    ''' <summary>Shows the rows of the totals table collected from From up to (not including) Until.</summary>
    Public Sub ShowTotals(ByVal Table As String, ByVal From As Date, ByVal Until As Date)
        If Not TotalsTables.Contains(Table) Then Throw New ArgumentException(Table)
        Dim Totals As New DataTable(Table)
        Using Connection As New SqlConnection(SQLCEDatabaseFunctions.ConnectionStringDataDB),
              Command As New SqlCommand(String.Format("SELECT * FROM {0} WHERE COLLECT_DATE >= @From AND COLLECT_DATE < @Until ORDER BY COLLECT_DATE", Table), Connection)
            Command.Parameters.AddWithValue("@From", From)
            Command.Parameters.AddWithValue("@Until", Until)
            Connection.Open()
            Using Reader As SqlDataReader = Command.ExecuteReader()
                Totals.Load(Reader)
            End Using
        End Using
        m_Grid.MainView = New DevExpress.XtraGrid.Views.Grid.GridView
        m_Grid.DataSource = Totals
    End Sub

    Private Sub CollectTotals()
        Dim Scales As List(Of NetworkScale) = SQLCEDatabaseFunctions.GetNetworkScales(False, True, True)
        If Scales.Count = 0 Then Exit Sub
        Dim Args As New CommunicationsEventArgs(Scales, CommunicationsEventArgs.CommunicationTypeEnum.CollectTotals)
        RaiseEvent DoCommunications(Me, Args)
        ShowTotals(CStr(m_Table.SelectedItem), m_From.Value.Date, m_To.Value.Date.AddDays(1))
    End Sub

End Class
