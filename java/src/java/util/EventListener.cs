using System;
namespace java.util
{
	/// <summary>
	/// Java's tagging interface for event listeners; it declares no methods.
	/// </summary>
	public interface EventListener
	{
	}
}
