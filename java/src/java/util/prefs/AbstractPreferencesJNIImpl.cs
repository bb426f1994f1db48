/*
 * Sealed concrete subclass that only wraps an existing Java AbstractPreferences object, which the
 * abstract base type cannot do by itself.
 */
namespace java.util.prefs
{
	using Caffeine.Jni;
	public sealed class AbstractPreferencesJNIImpl : global::java.util.prefs.AbstractPreferences
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		static AbstractPreferencesJNIImpl()
		{
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/prefs/AbstractPreferences");
		}
		public AbstractPreferencesJNIImpl(global::Caffeine.Jni.JObject other) : base(other)
		{
		}
	}
}
