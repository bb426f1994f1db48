/*
 * Wraps a Java WindowsPreferencesFactory object so C# code can reach its system and user root
 * preference nodes through JNI. The static constructor resolves the Java class and both method
 * handles once, before any member is used. Each instance method then invokes its handle on the
 * wrapped Java object and wraps the returned reference in a PreferencesJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.util.prefs
{
    //package java.util.prefs

     	/*
     	class WindowsPreferencesFactory implements PreferencesFactory {
	public java.util.prefs.Preferences systemRoot();
	public java.util.prefs.Preferences userRoot();
}
     */

    internal class WindowsPreferencesFactory : java.lang.Object, PreferencesFactory
    {

		private static readonly JClass clazz;
		private static readonly JMethod systemRoot_mid0, userRoot_mid1;

		static WindowsPreferencesFactory() {
			clazz = JClass.ForName("java/util/prefs/WindowsPreferencesFactory");
			
			// The descriptor "()Ljava/util/prefs/Preferences;" is JNI signature notation for a
			// method with no arguments that returns a Preferences.
			systemRoot_mid0 = clazz.GetMethod("systemRoot", "()Ljava/util/prefs/Preferences;");
			userRoot_mid1 = clazz.GetMethod("userRoot", "()Ljava/util/prefs/Preferences;");

		}

		/// <summary>
		/// This is for subclasses, which pass a constructor handle and its arguments to the base;
		/// outside code gets instances by wrapping an existing Java object.
		/// </summary>
		protected WindowsPreferencesFactory(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public WindowsPreferencesFactory (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public virtual Preferences systemRoot(){
		return new PreferencesJNIImpl(systemRoot_mid0.CallObject (this));
	}

	public virtual Preferences userRoot(){
		return new PreferencesJNIImpl(userRoot_mid1.CallObject (this));
	}


	}
}
