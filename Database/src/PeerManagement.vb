Imports System.IO
Imports GalleNix

''' <summary>
''' This class handles all interaction with the "Peers" file used to handle peer-to-peer communications
''' </summary>
Public Class PeerManagement

    ''' <summary>
    ''' Separates the short instance name from the long instance name on each line of the Peers
    ''' file.
    ''' </summary>
    Private Const STR_SEPARATOR As String = "|"
    Private Shared ReadOnly m_Logger As log4net.ILog = log4net.LogManager.GetLogger(GetType(PeerManagement))

    ' Peers file stored in the RateManager Common AppData folder.
    Private Shared ReadOnly m_PeerFilename As String = Path.Combine(GalleNix.IniFile.GetAppDataFolderWithoutInstanceName, "Change Data", "Peers15.txt")

    ''' <summary>
    ''' The short instance name is the key this instance is stored under in the Peers file.
    ''' </summary>
    Private Shared ReadOnly m_InstanceName As String = GalleNix.IniFile.GetShortInstanceName
    ''' <summary>
    ''' Name/LongInstanceName combination for all peer instances, excluding this one
    ''' </summary>
    Private Shared ReadOnly m_Peers As New Dictionary(Of String, String)

    ''' <summary>
    ''' Read the peers file, and parse it into peers
    ''' </summary>
    ''' <param name="Registering">True if we are in the process of adding ourselves to the peers file, False otherwise</param>
    Public Shared Sub LoadPeers(Optional ByVal Registering As Boolean = False)
        ' Cleared first so the dictionary reflects only the file, dropping the self entry that
        ' PeersIncludingSelf may have added.
        m_Peers.Clear()
        If File.Exists(m_PeerFilename) Then
            Dim Lines() As String = File.ReadAllLines(m_PeerFilename)
            Dim Parts() As String
            For Each Line As String In Lines
                If Not String.IsNullOrEmpty(Line) Then
                    Parts = Line.Split(STR_SEPARATOR)
                    ' Each non-blank line must contain the separator. Only the first two parts
                    ' are used, and a repeated short name makes Dictionary.Add throw.
                    m_Peers.Add(Parts(0), Parts(1))
                End If
            Next
        ElseIf Not (Registering OrElse ReadOnlyMode) Then
            m_Logger.DebugFormat("Peers file {0} does not exist! Re-registering this instance", m_PeerFilename)
            ' The dictionary is empty here, so the recreated file holds only this instance.
            ' Passing False stops RegisterAsPeer from loading again.
            RegisterAsPeer(False)
            ' Thrown after the file is rewritten, so the caller learns that every other peer
            ' has to register again.
            Throw New ApplicationException(String.Format(Localisation.Translate.GetScreenText("The Peers file did not exist, it has been recreated!{0}{0}You MUST now re-register all Peers, to do so follow the procedure below for each instance:{0}{0}  1: Go to the application preferences{0}  2: Disable Peer mode and save{0}  3: Go back to application preferences{0}  4: Enable Peer mode and save"), vbCrLf))
        End If
        ' While registering or unregistering, the self entry is kept, so ContainsKey in those
        ' methods sees exactly what the file holds.
        If Not Registering Then
            ' Remove ourself, so we don't get added to the list of peers that can be selected.
            m_Peers.Remove(m_InstanceName)
        End If
    End Sub

    ''' <summary>
    ''' Register this RateManager instance as a Peer.
    ''' </summary>
    Public Shared Sub RegisterAsPeer(Optional ByVal ReloadPeers As Boolean = True)
        ' Load the existing peers into memory.
        If ReloadPeers Then
            ' Registering mode keeps the self entry and skips the missing-file branch, which
            ' would call back into this method.
            LoadPeers(True)
        End If

        ' If the Instance hasn't yet been added to the Peers list, then add it now.
        If Not m_Peers.ContainsKey(m_InstanceName) Then
            m_Logger.DebugFormat("Adding instance {0} to peers file", m_InstanceName)
            ' WritePeersFile writes the whole dictionary, so every peer loaded above is
            ' written back along with this instance.
            m_Peers.Add(m_InstanceName, GalleNix.IniFile.GetLongInstanceName)
            WritePeersFile()
        End If
    End Sub

    ''' <summary>
    ''' Unregister this RateManager instance as a Peer.
    ''' </summary>
    Public Shared Sub UnRegisterAsPeer()
        ' Load the existing peers into memory.
        LoadPeers(True)

        ' Only Unregister this instance if it is in the list of peers.
        If m_Peers.ContainsKey(m_InstanceName) Then
            m_Logger.DebugFormat("Removing instance {0} from peers file", m_InstanceName)
            m_Peers.Remove(m_InstanceName)
            WritePeersFile()
        End If
    End Sub

    ''' <summary>
    ''' Perform the physical write of all peers into the file
    ''' </summary>
    Private Shared Sub WritePeersFile()
        Dim Peers As New List(Of String)
        For Each Peer As KeyValuePair(Of String, String) In m_Peers
            Peers.Add(Peer.Key & STR_SEPARATOR & Peer.Value)
        Next
        ' The Change Data folder held the LocalDB change file the installation made; the change data is now a
        ' catalog, so the folder is made here on the first write.
        Directory.CreateDirectory(Path.GetDirectoryName(m_PeerFilename))
        ' WriteAllLines replaces the entire file with the in-memory list.
        File.WriteAllLines(m_PeerFilename, Peers.ToArray)
    End Sub

    ''' <summary>
    ''' Name/LongInstanceName combination for all peer instances, excluding this one
    ''' </summary>
    ''' <value>Name/LongInstanceName combination for all peer instances, excluding this one</value>
    ''' <returns>Name/LongInstanceName combination for all peer instances, excluding this one</returns>
    Public Shared ReadOnly Property Peers() As Dictionary(Of String, String)
        Get
            ' The file is re-read on every access, and the same shared dictionary is returned.
            ' A later load clears it under any caller still holding it.
            LoadPeers()
            Return m_Peers
        End Get
    End Property

    ''' <summary>
    ''' Name/LongInstanceName combination for all peer instances, including this one
    ''' </summary>
    ''' <value>Name/LongInstanceName combination for all peer instances, including this one</value>
    ''' <returns>Name/LongInstanceName combination for all peer instances, including this one</returns>
    Public Shared ReadOnly Property PeersIncludingSelf() As Dictionary(Of String, String)
        Get
            LoadPeers()
            ' LoadPeers() has just removed this instance, so this Add cannot hit a duplicate
            ' key.
            m_Peers.Add(m_InstanceName, GalleNix.IniFile.GetLongInstanceName)
            Return m_Peers
        End Get
    End Property

#Region "Support of Shared Database in Read-Only mode"
    ''' <summary>
    ''' Flag to disable attempts to write to the change files
    ''' </summary>
    ''' <value>True if change files should not be updated, False if they should be updated</value>
    ''' <returns>True if change files should not be updated, False if they should be updated</returns>
    ''' <remarks>Should be controlled by initialisation process</remarks>
    Public Shared Property ReadOnlyMode As Boolean = False
#End Region

End Class
