/*
 * Supplies the system root and user root Preferences nodes.
 */
namespace java.util.prefs
{
	public interface PreferencesFactory
	{
		java.util.prefs.Preferences systemRoot();
		java.util.prefs.Preferences userRoot();
	}
}
