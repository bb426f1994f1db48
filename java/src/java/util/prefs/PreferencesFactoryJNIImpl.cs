/*
 * Wraps a Java object that implements the PreferencesFactory interface so C# code can call it
 * through the bridge. Methods are resolved on the interface, so each call dispatches to whatever
 * implementation the wrapped object has. Results come back as PreferencesJNIImpl wrappers.
 */
namespace java.util.prefs
{
    #pragma warning disable 1591

    public sealed class PreferencesFactoryJNIImpl : global::java.lang.Object, PreferencesFactory
    {
        new private static readonly global::Caffeine.Jni.JClass clazz;

        public static global::Caffeine.Jni.JClass JClass {
            get {return clazz;}
        }

        static PreferencesFactoryJNIImpl ()
        {
            clazz = global::Caffeine.Jni.JClass.ForName ("java/util/prefs/PreferencesFactory");
            systemRoot_mid0 = clazz.GetMethod ("systemRoot", "()Ljava/util/prefs/Preferences;");
            userRoot_mid1 = clazz.GetMethod ("userRoot", "()Ljava/util/prefs/Preferences;");
        }

        /// <summary>
        /// This class can only wrap an existing reference, because a Java interface cannot be
        /// instantiated.
        /// </summary>
        public PreferencesFactoryJNIImpl (global::Caffeine.Jni.JObject other) : base(other)
        {
        }

        static readonly global::Caffeine.Jni.JMethod systemRoot_mid0;
        public global::java.util.prefs.Preferences systemRoot ()
        {
            return new global::java.util.prefs.PreferencesJNIImpl (systemRoot_mid0.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod userRoot_mid1;
        public global::java.util.prefs.Preferences userRoot ()
        {
            return new global::java.util.prefs.PreferencesJNIImpl (userRoot_mid1.CallObject (this));
        }
    }
    #pragma warning restore 1591
}
