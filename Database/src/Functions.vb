' Defines the parameter-column details, result and mode enums and a restore-progress delegate,
' then builds totals data from XML. TotalsField maps a field name to a typed column, using data
' types read once from the totals configuration file. TotalsFile reads a totals XML file and adds
' one TotalsTable per table element. It gathers per-table failures and hands them over together
' after every element has been tried.
Option Explicit On

Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Transactions
Imports ADODB
Imports Database.Account
Imports Database.Extensions
Imports DevExpress.Data
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports log4net
Imports Microsoft.SqlServer.Management.Smo
Imports Microsoft.SqlServer.Management.Common
Imports System.Data.Objects
Imports <xmlns:tc="urn:dormeto:totalconfig">

Partial Public Class SQLCEDatabaseFunctions

    Public Structure ParameterColumnDetailsStructure
        Public Property ColumnName As String
        Public Property MultiSelect As Boolean
        Public Property ParameterName As String
        Public Property DBType As SqlDbType
        Public Property EditingControl As BaseEdit

        Public Sub New(ColumnName As String, MultiSelect As Boolean, ParameterName As String)
            Me.ColumnName = ColumnName
            Me.MultiSelect = MultiSelect
            Me.ParameterName = ParameterName
            ' DBType is derived from the column and parameter names when the structure is built,
            ' while EditingControl is left unset by this constructor.
            DBType = SQLCEDatabaseFunctions.GetColumnDataType(ColumnName, ParameterName)
        End Sub
    End Structure

    Public Enum AddOrUpdateEnum As Integer
        Failed = 0
        Added = 1
        Updated = 2
    End Enum

    Private Enum BCPModeEnum As Integer
        DataMode = 0
        FormatMode = 1
    End Enum

    Public Enum DatabaseNamesEnum As Integer
        ZALVIRIO = 0
        MXBCOMMS = 1
    End Enum

    Public Delegate Sub RestoreProgressEventHandler(sender As Object, e As PercentCompleteEventArgs)

End Class

Public Class TotalsField

    ''' <summary>
    ''' Filled once by the shared initializer, so a missing configuration file raises its exception
    ''' on the first use of TotalsField, wrapped in a TypeInitializationException.
    ''' </summary>
    Private Shared ReadOnly m_FieldDefinitions As Dictionary(Of String, String) = GetFieldDefinitions()

    Private Shared Function GetFieldDefinitions() As Dictionary(Of String, String)
        Dim fieldDefinitions As New Dictionary(Of String, String)

        If IO.File.Exists(TotalsFile.TotalsConfigFile) Then
            Dim def As XDocument = XDocument.Load(TotalsFile.TotalsConfigFile)
            For Each f As XElement In def.<tc:totals_config>.<tc:field_type>.<tc:field>
                If Not fieldDefinitions.ContainsKey(f.@value) Then
                    fieldDefinitions.Add(f.@value, f.@data_type)
                End If
            Next
        Else
            Throw New ApplicationException(Localisation.Translate.GetScreenText("Totals definition does not exist. Reinstalling the application may resolve the problem."))
        End If

        Return fieldDefinitions
    End Function

    Public Shared Function Create(Name As String, Index As Integer) As MXColumn
        Dim DataType As String
        If m_FieldDefinitions.ContainsKey(Name) Then
            DataType = m_FieldDefinitions(Name)
        Else
            ' A name absent from the configuration falls back to a String column.
            DataType = "String"
        End If
        Dim col As MXColumn = MXColumn.Create(Name, MXColumn.getDrifaceType(DataType), True)

        ' Numeric columns default to zero (Decimal 0D, Integer as Long 0L), DateTime to Nothing
        ' and every other column type to an empty string.
        If TypeOf col Is MXColumnDecimal Then
            col.DefaultValue = 0D
        ElseIf TypeOf col Is MXColumnInteger Then
            col.DefaultValue = 0L
        ElseIf TypeOf col Is MXColumnDateTime Then
            col.DefaultValue = Nothing
        Else
            col.DefaultValue = ""
        End If
        col.IndexID = Index
        Return col
    End Function

End Class

Public Class TotalsFile
    Inherits System.Data.DataSet

    Private m_TimeStamp As DateTime
    Friend Shared ReadOnly TotalsConfigFile As String = IO.Path.Combine(Globals.ApplicationLocation, "Resources", "TOTALS_Configuration.xml")

    Public Sub New()
    End Sub

    Public Sub Load(Filename As String)
        Dim t As XDocument = XDocument.Load(Filename)
        ' The timestamp is parsed before any table is read, so a missing or malformed attribute
        ' stops the load at this point.
        m_TimeStamp = DateTime.Parse(t.<totals>.@timestamp)

        Dim bexceptions As New List(Of Exception)
        For Each ele As XElement In t.<totals>.<table>

            If ele.@name <> "PRDTOT" Then
                Try
                    Dim tt As New TotalsTable(ele)
                    ' A table that ends up with no columns is not added to the DataSet.
                    If tt.Columns.Count > 0 Then Me.Tables.Add(tt)
                Catch ex As Exception
                    ' Recording the error instead of rethrowing lets the remaining tables still
                    ' load.
                    bexceptions.Add(ex)
                End Try
            End If

        Next ele
        ' Collected errors are passed along with the file name as context.
        Common.rollupAndThrowExceptions("These errors occurred while processing total file '" & Filename & "'", bexceptions)
    End Sub

    Public ReadOnly Property TimeStamp As DateTime
        Get
            Return m_TimeStamp
        End Get
    End Property

End Class
