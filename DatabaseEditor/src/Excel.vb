Imports System.Xml

''' <summary>
''' Exports the project's tables to an Excel XML Spreadsheet (SpreadsheetML) workbook and imports
''' such a workbook back, each table on its own worksheet, through Database's ExcelBase writer/reader.
''' </summary>
Public Class Excel
    Inherits ExcelBase

    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(Excel))

    Public Overloads Shared Sub Export(ByVal DB As MXDatabase, ByVal FileName As String, ByVal g As Graphics)
        Dim Data As DataSet = DB
        ExcelBase.Export(Data, FileName, g, Nothing, "Summary", "Table", "Worksheet")
    End Sub

    ''' <summary>Imports every worksheet whose title names a table of the database; returns the problems by table.</summary>
    Public Shared Function Import(ByVal DB As MXDatabase, ByVal FileName As String) As Dictionary(Of String, List(Of String))
        Dim Problems As New Dictionary(Of String, List(Of String))
        Dim ns As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
        Dim WorkSheets As List(Of XElement) = XDocument.Load(FileName).Root.Elements(ns + "Worksheet").ToList()
        Dim Names As List(Of String) = (From t As MXTable In DB.Tables Select t.ShortName & ":" & t.ShortName).ToList()
        Dim Data As DataSet = DB
        For Each t As MXTable In DB.Tables.Cast(Of MXTable).ToList()
            ImportWorksheet(Problems, Data, WorkSheets, Names, t.ShortName)
        Next
        If Problems.Count > 0 Then
            Dim Text As String = String.Join(vbCrLf, From p In Problems From l In p.Value Select p.Key & ": " & l)
            m_Logger.Warn(Text)
            If Environment.UserInteractive AndAlso Application.OpenForms.Count > 0 Then GalleNix.ABMessageBox.ShowNoTranslate(Text, "Excel Import", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
        Return Problems
    End Function

End Class
