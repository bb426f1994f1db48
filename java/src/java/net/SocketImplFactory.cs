using System;
namespace java.net
{
	/// <summary>
	/// Java interface java.net.SocketImplFactory, passed to Socket.setSocketImplFactory.
	/// </summary>
	public interface SocketImplFactory
	{
	}
}
