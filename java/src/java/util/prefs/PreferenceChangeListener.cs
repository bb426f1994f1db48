/*
 * Notified when a preference value changes in a node.
 */
using java.util;
namespace java.util.prefs
{
	public interface PreferenceChangeListener : java.util.EventListener
	{
		void preferenceChange(java.util.prefs.PreferenceChangeEvent arg);
	}
}
