using System;
namespace java.net
{
	/// <summary>
	/// Java interface java.net.DatagramSocketImplFactory, passed to DatagramSocket.setDatagramSocketImplFactory.
	/// </summary>
	public interface DatagramSocketImplFactory
	{
	}
}
