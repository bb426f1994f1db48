/*
 * Notified when a child preferences node is added or removed.
 */
using java.util;
namespace java.util.prefs
{
	public interface NodeChangeListener : java.util.EventListener
	{
		void childAdded(java.util.prefs.NodeChangeEvent arg);
		void childRemoved(java.util.prefs.NodeChangeEvent arg);
	}
}
