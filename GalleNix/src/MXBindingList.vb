Imports System.ComponentModel
Imports System.IO
Imports System.Linq

Public Class MXBindingList(Of T)
	Inherits BindingList(Of T)
	''' <summary>
	''' Printer and stationery items are matched by full type name and inserted only if their
	''' comparer finds no equal item, so a duplicate is dropped silently. Every other type is always
	''' inserted.
	''' </summary>
	Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        Select Case item.GetType.ToString
            Case "GalleNix.PrinterItem"
                If Not Me.Items.Contains(item, New PrinterComparer) Then
                    MyBase.InsertItem(index, item)
                End If
            Case "GalleNix.StationeryItem"
                If Not Me.Items.Contains(item, New StationeryComparer) Then
                    MyBase.InsertItem(index, item)
                End If
            Case Else
                MyBase.InsertItem(index, item)
        End Select
	End Sub
	''' <summary>
	''' Before removing a printer item, its backing file on disk is deleted. Stationery and all
	''' other items are only removed from the list.
	''' </summary>
	Protected Overrides Sub RemoveItem(ByVal index As Integer)
        Dim Item = Me.Items(index)
        Select Case Item.GetType.ToString
            Case "GalleNix.PrinterItem"
                Dim PrinterObject As Object = Me.Items(index)
                If TypeOf PrinterObject Is PrinterItem Then
                    ' A new item cancelled before its first Update has no file.
                    If File.Exists(CType(PrinterObject, PrinterItem).FullFilename) Then File.Delete(CType(PrinterObject, PrinterItem).FullFilename)
                    MyBase.RemoveItem(index)
                End If
            Case "GalleNix.StationeryItem"
                MyBase.RemoveItem(index)
            Case Else
                MyBase.RemoveItem(index)
        End Select

    End Sub
End Class
