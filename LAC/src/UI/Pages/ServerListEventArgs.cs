/*
 * Event data holding a server name fixed at construction and a settable Error flag.
 */
using System;

namespace LAC.UI.Pages
{
	internal class ServerListEventArgs : EventArgs
	{
		readonly string m_serverName;

		public Boolean Error { get; set; }
		public String ServerName { get {return m_serverName;}}

		public ServerListEventArgs( String serverName )
		{
			m_serverName = serverName;
		}
	}
}
