/*
 * Declares the C# side of the Java Preferences class: abstract node operations that subclasses
 * such as AbstractPreferences implement by forwarding to Java, plus static entry points that call
 * Java static methods directly. The static constructor sets three length constants, then resolves
 * the class and its method handles once. Instance handles are looked up with GetMethod and the
 * five static ones with GetStaticMethod. The static calls pass null as the target. Every node they
 * return is wrapped in PreferencesJNIImpl, because this type is abstract.
 */
namespace java.util.prefs
{
	using System;
	public abstract class Preferences : java.lang.Object
	{
		/// <summary>
		/// Java class handle returned by the JClass property; all method lookups in the static
		/// constructor are made against it.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		/// <summary>
		/// These limits are assigned as literals in the static constructor rather than read from
		/// the Java class. Being static readonly rather than const, they are fixed at type
		/// initialization and read at run time instead of being compiled into callers.
		/// </summary>
		public static readonly int MAX_KEY_LENGTH;
		public static readonly int MAX_VALUE_LENGTH;
		public static readonly int MAX_NAME_LENGTH;
		private static readonly global::Caffeine.Jni.JMethod name_mid0;
		private static readonly global::Caffeine.Jni.JMethod remove_mid1;
		private static readonly global::Caffeine.Jni.JMethod parent_mid2;
		private static readonly global::Caffeine.Jni.JMethod get_mid3;
		private static readonly global::Caffeine.Jni.JMethod put_mid4;
		private static readonly global::Caffeine.Jni.JMethod getBoolean_mid5;
		private static readonly global::Caffeine.Jni.JMethod putBoolean_mid6;
		private static readonly global::Caffeine.Jni.JMethod getInt_mid7;
		private static readonly global::Caffeine.Jni.JMethod putInt_mid8;
		private static readonly global::Caffeine.Jni.JMethod getLong_mid9;
		private static readonly global::Caffeine.Jni.JMethod putLong_mid10;
		private static readonly global::Caffeine.Jni.JMethod getFloat_mid11;
		private static readonly global::Caffeine.Jni.JMethod putFloat_mid12;
		private static readonly global::Caffeine.Jni.JMethod getDouble_mid13;
		private static readonly global::Caffeine.Jni.JMethod putDouble_mid14;
		private static readonly global::Caffeine.Jni.JMethod clear_mid15;
		private static readonly global::Caffeine.Jni.JMethod flush_mid16;
		private static readonly global::Caffeine.Jni.JMethod keys_mid17;
		private static readonly global::Caffeine.Jni.JMethod sync_mid18;
		private static readonly global::Caffeine.Jni.JMethod node_mid19;
		private static readonly global::Caffeine.Jni.JMethod getByteArray_mid20;
		private static readonly global::Caffeine.Jni.JMethod removeNode_mid21;
		private static readonly global::Caffeine.Jni.JMethod absolutePath_mid22;
		private static readonly global::Caffeine.Jni.JMethod putByteArray_mid23;
		private static readonly global::Caffeine.Jni.JMethod addNodeChangeListener_mid24;
		private static readonly global::Caffeine.Jni.JMethod addPreferenceChangeListener_mid25;
		private static readonly global::Caffeine.Jni.JMethod childrenNames_mid26;
		private static readonly global::Caffeine.Jni.JMethod exportNode_mid27;
		private static readonly global::Caffeine.Jni.JMethod exportSubtree_mid28;
		private static readonly global::Caffeine.Jni.JMethod isUserNode_mid29;
		private static readonly global::Caffeine.Jni.JMethod nodeExists_mid30;
		private static readonly global::Caffeine.Jni.JMethod removeNodeChangeListener_mid31;
		private static readonly global::Caffeine.Jni.JMethod removePreferenceChangeListener_mid32;
		/// <summary>
		/// Handles for the static entry points, used by the static methods at the end of the class
		/// with a null target.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod importPreferences_mid33;
		private static readonly global::Caffeine.Jni.JMethod systemNodeForPackage_mid34;
		private static readonly global::Caffeine.Jni.JMethod systemRoot_mid35;
		private static readonly global::Caffeine.Jni.JMethod userNodeForPackage_mid36;
		private static readonly global::Caffeine.Jni.JMethod userRoot_mid37;
		private static readonly global::Caffeine.Jni.JMethod toString_mid38;
		/// <summary>
		/// The abstract contract that every concrete subclass must fulfil. AbstractPreferences
		/// overrides each member by calling the same-named Java method through its own handle.
		/// </summary>
		public abstract global::java.lang.String name();
		public abstract void @remove(global::java.lang.String arg0);
		public abstract global::java.util.prefs.Preferences parent();
		/// <summary>
		/// Parameters keep positional names, arg0 then arg1, in the order the Java descriptor lists
		/// them.
		/// </summary>
		public abstract global::java.lang.String @get(global::java.lang.String arg0, global::java.lang.String arg1);
		public abstract void put(global::java.lang.String arg0, global::java.lang.String arg1);
		public abstract bool getBoolean(global::java.lang.String arg0, bool arg1);
		public abstract void putBoolean(global::java.lang.String arg0, bool arg1);
		public abstract int getInt(global::java.lang.String arg0, int arg1);
		public abstract void putInt(global::java.lang.String arg0, int arg1);
		public abstract long getLong(global::java.lang.String arg0, long arg1);
		public abstract void putLong(global::java.lang.String arg0, long arg1);
		public abstract float getFloat(global::java.lang.String arg0, float arg1);
		public abstract void putFloat(global::java.lang.String arg0, float arg1);
		public abstract double getDouble(global::java.lang.String arg0, double arg1);
		public abstract void putDouble(global::java.lang.String arg0, double arg1);
		public abstract void clear();
		public abstract void flush();
		public abstract global::java.lang.String[] keys();
		public abstract void sync();
		public abstract global::java.util.prefs.Preferences node(global::java.lang.String arg0);
		/// <summary>
		/// Takes and returns raw byte[]. In AbstractPreferences, the result is converted from a
		/// JByteArray.
		/// </summary>
		public abstract byte[] getByteArray(global::java.lang.String arg0, byte[] arg1);
		public abstract void removeNode();
		public abstract global::java.lang.String absolutePath();
		public abstract void putByteArray(global::java.lang.String arg0, byte[] arg1);
		public abstract void addNodeChangeListener(global::java.util.prefs.NodeChangeListener arg0);
		public abstract void addPreferenceChangeListener(global::java.util.prefs.PreferenceChangeListener arg0);
		public abstract global::java.lang.String[] childrenNames();
		public abstract void exportNode(global::java.io.OutputStream arg0);
		public abstract void exportSubtree(global::java.io.OutputStream arg0);
		public abstract bool isUserNode();
		public abstract bool nodeExists(global::java.lang.String arg0);
		public abstract void removeNodeChangeListener(global::java.util.prefs.NodeChangeListener arg0);
		public abstract void removePreferenceChangeListener(global::java.util.prefs.PreferenceChangeListener arg0);
		/// <summary>
		/// abstract override re-declares the inherited toString as abstract, so a concrete subclass
		/// must supply its own rather than inherit the base one.
		/// </summary>
		public abstract override global::java.lang.String toString();
		/// <summary>
		/// Runs once before first use. The constants do not depend on Java and are set first; then
		/// the class and every handle are resolved. A descriptor such as
		/// (Ljava/lang/Class;)Ljava/util/prefs/Preferences; reads as one Class in, one Preferences
		/// reference out.
		/// </summary>
		static Preferences()
		{
			MAX_KEY_LENGTH = 80;
			MAX_VALUE_LENGTH = 8192;
			MAX_NAME_LENGTH = 80;
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/prefs/Preferences");
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/String;)V");
			parent_mid2 = clazz.GetMethod("parent", "()Ljava/util/prefs/Preferences;");
			get_mid3 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			put_mid4 = clazz.GetMethod("put", "(Ljava/lang/String;Ljava/lang/String;)V");
			getBoolean_mid5 = clazz.GetMethod("getBoolean", "(Ljava/lang/String;Z)Z");
			putBoolean_mid6 = clazz.GetMethod("putBoolean", "(Ljava/lang/String;Z)V");
			getInt_mid7 = clazz.GetMethod("getInt", "(Ljava/lang/String;I)I");
			putInt_mid8 = clazz.GetMethod("putInt", "(Ljava/lang/String;I)V");
			getLong_mid9 = clazz.GetMethod("getLong", "(Ljava/lang/String;J)J");
			putLong_mid10 = clazz.GetMethod("putLong", "(Ljava/lang/String;J)V");
			getFloat_mid11 = clazz.GetMethod("getFloat", "(Ljava/lang/String;F)F");
			putFloat_mid12 = clazz.GetMethod("putFloat", "(Ljava/lang/String;F)V");
			getDouble_mid13 = clazz.GetMethod("getDouble", "(Ljava/lang/String;D)D");
			putDouble_mid14 = clazz.GetMethod("putDouble", "(Ljava/lang/String;D)V");
			clear_mid15 = clazz.GetMethod("clear", "()V");
			flush_mid16 = clazz.GetMethod("flush", "()V");
			keys_mid17 = clazz.GetMethod("keys", "()[Ljava/lang/String;");
			sync_mid18 = clazz.GetMethod("sync", "()V");
			node_mid19 = clazz.GetMethod("node", "(Ljava/lang/String;)Ljava/util/prefs/Preferences;");
			getByteArray_mid20 = clazz.GetMethod("getByteArray", "(Ljava/lang/String;[B)[B");
			removeNode_mid21 = clazz.GetMethod("removeNode", "()V");
			absolutePath_mid22 = clazz.GetMethod("absolutePath", "()Ljava/lang/String;");
			putByteArray_mid23 = clazz.GetMethod("putByteArray", "(Ljava/lang/String;[B)V");
			addNodeChangeListener_mid24 = clazz.GetMethod("addNodeChangeListener", "(Ljava/util/prefs/NodeChangeListener;)V");
			addPreferenceChangeListener_mid25 = clazz.GetMethod("addPreferenceChangeListener", "(Ljava/util/prefs/PreferenceChangeListener;)V");
			childrenNames_mid26 = clazz.GetMethod("childrenNames", "()[Ljava/lang/String;");
			exportNode_mid27 = clazz.GetMethod("exportNode", "(Ljava/io/OutputStream;)V");
			exportSubtree_mid28 = clazz.GetMethod("exportSubtree", "(Ljava/io/OutputStream;)V");
			isUserNode_mid29 = clazz.GetMethod("isUserNode", "()Z");
			nodeExists_mid30 = clazz.GetMethod("nodeExists", "(Ljava/lang/String;)Z");
			removeNodeChangeListener_mid31 = clazz.GetMethod("removeNodeChangeListener", "(Ljava/util/prefs/NodeChangeListener;)V");
			removePreferenceChangeListener_mid32 = clazz.GetMethod("removePreferenceChangeListener", "(Ljava/util/prefs/PreferenceChangeListener;)V");
			// These five use GetStaticMethod rather than GetMethod because they are invoked
			// without an instance, and the static methods below pass null as the target.
			importPreferences_mid33 = clazz.GetStaticMethod("importPreferences", "(Ljava/io/InputStream;)V");
			systemNodeForPackage_mid34 = clazz.GetStaticMethod("systemNodeForPackage", "(Ljava/lang/Class;)Ljava/util/prefs/Preferences;");
			systemRoot_mid35 = clazz.GetStaticMethod("systemRoot", "()Ljava/util/prefs/Preferences;");
			userNodeForPackage_mid36 = clazz.GetStaticMethod("userNodeForPackage", "(Ljava/lang/Class;)Ljava/util/prefs/Preferences;");
			userRoot_mid37 = clazz.GetStaticMethod("userRoot", "()Ljava/util/prefs/Preferences;");
			toString_mid38 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		}
		/// <summary>
		/// Creates a new Java object through a constructor handle that a subclass supplies, with
		/// args in that constructor's parameter order.
		/// </summary>
		protected Preferences(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Wraps an existing Java object; the type is abstract, so this runs only from a subclass
		/// constructor.
		/// </summary>
		public Preferences(global::Caffeine.Jni.JObject other) : base(other)
		{
		}
		/// <summary>
		/// Declared with new to hide the inherited property, so Preferences.JClass yields this
		/// class rather than the base one.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// Static call: null stands in the target position, and the stream is the single argument
		/// in slot 0.
		/// </summary>
		public static void importPreferences(global::java.io.InputStream arg0)
		{
			global::Caffeine.Jni.JMethod _jm = importPreferences_mid33;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(null, _jargs);
		}
		/// <summary>
		/// Passes the Class argument straight to CallObject rather than through a separately built
		/// array, then wraps the returned node in PreferencesJNIImpl.
		/// </summary>
		public static global::java.util.prefs.Preferences systemNodeForPackage(global::java.lang.Class arg0)
		{
			global::Caffeine.Jni.JMethod _jm = systemNodeForPackage_mid34;
			global::Caffeine.Jni.JObject _jret = _jm.CallObject(null, arg0)
			;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jret)
			;
			return _ret;
		}
		/// <summary>
		/// No arguments; the returned root node is wrapped in the concrete PreferencesJNIImpl,
		/// since Preferences cannot be instantiated.
		/// </summary>
		public static global::java.util.prefs.Preferences systemRoot()
		{
			global::Caffeine.Jni.JMethod _jm = systemRoot_mid35;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jm.CallObject(null))
			;
			return _ret;
		}
		/// <summary>
		/// Same steps as systemNodeForPackage, but through the userNodeForPackage handle.
		/// </summary>
		public static global::java.util.prefs.Preferences userNodeForPackage(global::java.lang.Class arg0)
		{
			global::Caffeine.Jni.JMethod _jm = userNodeForPackage_mid36;
			global::Caffeine.Jni.JObject _jret = _jm.CallObject(null, arg0)
			;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jret)
			;
			return _ret;
		}
		/// <summary>
		/// Same steps as systemRoot, but through the userRoot handle; the result is again a
		/// PreferencesJNIImpl.
		/// </summary>
		public static global::java.util.prefs.Preferences userRoot()
		{
			global::Caffeine.Jni.JMethod _jm = userRoot_mid37;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jm.CallObject(null))
			;
			return _ret;
		}
	}
}
