' Loads a shared list of AI entries from StandardAICodes.xml in the Resources folder beside the
' executable. It reads each ai element under the ais root in its XML namespace and fills the list
' on first access to AIList.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml.Linq

Public Class AIs

    Private Shared m_AIFilename As String = Globals.ApplicationLocation & "\Resources\StandardAICodes.xml"

    Private Shared m_AI As New BindingList(Of AI)

    Private Shared Sub GetAIs()
        Dim ns = XNamespace.Get("urn.dormeto.ai")
        Dim aisName = ns.GetName("ais")
        Dim aiName = ns.GetName("ai")

        If File.Exists(m_AIFilename) Then
            Dim AIdoc = XDocument.Load(m_AIFilename)

            For Each a In AIdoc.Elements(aisName).Elements(aiName)
                m_AI.Add(New AI(a))
            Next
        Else
            Throw New ApplicationException(Localisation.Translate.GetDataText("Cannot find Standard AI Configuration file!"))
        End If

    End Sub

    Public Sub New()

    End Sub

    Public Shared ReadOnly Property AIList() As BindingList(Of AI)
        Get
            ' An empty list triggers a load, so a file with no entries is read again on every
            ' access.
            If m_AI.Count = 0 Then
                GetAIs()
            End If
            Return m_AI
        End Get
    End Property

End Class
