' Orders tree nodes: scanned-asset nodes by their active IP address read as a number, and all
' other nodes by their text. Only the first argument's type picks the rule, so both arguments are
' expected to be the same kind of node.
Imports log4net

Public Class MXTreeNodeSorter
    Implements IComparer

    Private Shared ReadOnly m_Logger As ILog = LogManager.GetLogger(GetType(MXTreeNodeSorter))

    Public Function Compare(ByVal x As Object, ByVal y As Object) _
        As Integer Implements System.Collections.IComparer.Compare

        Try
            If x.GetType Is GetType(ScannedAsset) Then
                Return CompareScannedAssetNodes(x, y)
            Else
                Return CompareTreeNodes(x, y)
            End If

        Catch ex As Exception
            ' The exception is only logged. Compare then falls through and returns Integer's
            ' default of 0, which treats the pair as equal.
            m_Logger.Error(ex)

        End Try

    End Function

    Private Shared Function CompareScannedAssetNodes(ByVal x, ByVal y) As Integer
        Dim n1 As ScannedAsset = DirectCast(x, TreeNode)
        Dim n2 As ScannedAsset = DirectCast(y, TreeNode)

        Dim IPAddress1 As Long = IPToLong(n1.Asset.ActiveIPAddress)
        Dim IPAddress2 As Long = IPToLong(n2.Asset.ActiveIPAddress)

        ' Gives a negative value, zero or a positive value, ordering the addresses ascending.
        Return IPAddress1.CompareTo(IPAddress2)
    End Function

    Private Shared Function IPToLong(ByVal address As String) As Long
        Dim value As Long = 0
        For Each octet As String In address.Split("."c)
            value = value * 256 + CLng(octet)
        Next
        Return value
    End Function

    Private Shared Function CompareTreeNodes(ByVal x, ByVal y) As Integer
        Dim n1 As TreeNode = DirectCast(x, TreeNode)
        Dim n2 As TreeNode = DirectCast(y, TreeNode)

        CompareTreeNodes = String.Compare(n1.Text, n2.Text)

    End Function
End Class
