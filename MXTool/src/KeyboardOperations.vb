' Looks up keyboard operations by ID in an XML file under the application folder and turns the
' matching element into a KeyboardOperationDetails. The document is read on the first lookup and
' kept in a shared field for later calls. Any failure is logged and returned to the caller as
' Nothing.
Imports System.Xml.XPath

Public Class KeyboardOperations
    Private Shared m_OperationXML As XDocument
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(KeyboardOperations))
    Private Shared ReadOnly m_OperationFile As String = Globals.ApplicationLocation & "\Operation\Operation.xml"

    ''' <summary>
    ''' Does nothing when the file is missing, which leaves m_OperationXML as Nothing, so the next
    ''' lookup tries to load it again.
    ''' </summary>
    Private Shared Sub LoadFile()
        If IO.File.Exists(m_OperationFile) Then
            m_OperationXML = XDocument.Load(Globals.ApplicationLocation & "\Operation\Operation.xml")
        End If
    End Sub

    Friend Shared Function GetOperationName(ByVal OperationID As String) As KeyboardOperationDetails

        Try

            Dim n As XNamespace = ""
            Dim OperationName As XName = n.GetName("name")
            Dim OpName As String = ""
            Dim TableName As XName = n.GetName("table_name")
            Dim TableNameValue As String
            'Use Dynamic xml loading so we can check if the file has already been loaded prior to loading it 
            If IsNothing(m_OperationXML) Then LoadFile()

            ' The ID goes straight into the XPath, and only the first matching operation across
            ' all categories is used. If no file was loaded, this step fails and ends in the
            ' Catch.
            Dim Operation As XElement = m_OperationXML.XPathSelectElements(String.Format("/operations/categories/category/operation[@id='{0}']", OperationID)).FirstOrDefault()

            If Not IsNothing(Operation) Then

                OpName = Operation.AttributeValue(OperationName)
                TableNameValue = Operation.AttributeValue(TableName)
                Dim RefCnt As Integer
                For Each attri As XAttribute In Operation.Attributes()
                    ' Only these two attribute names count. For example, an element with just
                    ' reference_1 gives a count of 1.
                    If (attri.Name = "reference_1" Or attri.Name = "reference_2") Then
                        RefCnt = RefCnt + 1
                    End If
                Next

                ' CInt fails for a non-numeric ID, and the Catch turns that into a logged error
                ' and a Nothing result.
                Return New KeyboardOperationDetails(CInt(OperationID), OpName, RefCnt, TableNameValue)

            End If

        Catch ex As Exception
            m_Logger.Error(ex)

        End Try


        Return Nothing

    End Function
End Class
