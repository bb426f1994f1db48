/*
 * Exposes the Java AbstractPreferences class to C#. Every member forwards to the same-named Java
 * method on the wrapped object. The static constructor looks up the class and one method handle
 * per member by name and JNI descriptor; the methods only read those handles, so the lookups
 * happen once, when the type is first used. Arguments are packed into an object array in Java
 * parameter order. Results come back either as primitives or as references wrapped in C# types
 * such as java.lang.String or PreferencesJNIImpl. The type is abstract, so instances only come
 * from subclasses.
 */
namespace java.util.prefs
{
	using System;
	public abstract class AbstractPreferences : global::java.util.prefs.Preferences
	{
		/// <summary>
		/// Handle to the Java class. Every method handle below is resolved against it, and the
		/// JClass property returns it.
		/// </summary>
		private static readonly global::Caffeine.Jni.JClass clazz;
		/// <summary>
		/// One handle per forwarded method, each written once in the static constructor and read by
		/// exactly one wrapper method below. The numeric suffix only keeps the field names
		/// distinct.
		/// </summary>
		private static readonly global::Caffeine.Jni.JMethod name_mid0;
		private static readonly global::Caffeine.Jni.JMethod remove_mid1;
		private static readonly global::Caffeine.Jni.JMethod parent_mid2;
		private static readonly global::Caffeine.Jni.JMethod get_mid3;
		private static readonly global::Caffeine.Jni.JMethod put_mid4;
		private static readonly global::Caffeine.Jni.JMethod toString_mid5;
		private static readonly global::Caffeine.Jni.JMethod getBoolean_mid6;
		private static readonly global::Caffeine.Jni.JMethod putBoolean_mid7;
		private static readonly global::Caffeine.Jni.JMethod getInt_mid8;
		private static readonly global::Caffeine.Jni.JMethod putInt_mid9;
		private static readonly global::Caffeine.Jni.JMethod getLong_mid10;
		private static readonly global::Caffeine.Jni.JMethod putLong_mid11;
		private static readonly global::Caffeine.Jni.JMethod getFloat_mid12;
		private static readonly global::Caffeine.Jni.JMethod putFloat_mid13;
		private static readonly global::Caffeine.Jni.JMethod getDouble_mid14;
		private static readonly global::Caffeine.Jni.JMethod putDouble_mid15;
		private static readonly global::Caffeine.Jni.JMethod clear_mid16;
		private static readonly global::Caffeine.Jni.JMethod flush_mid17;
		private static readonly global::Caffeine.Jni.JMethod keys_mid18;
		private static readonly global::Caffeine.Jni.JMethod sync_mid19;
		private static readonly global::Caffeine.Jni.JMethod node_mid20;
		private static readonly global::Caffeine.Jni.JMethod getByteArray_mid21;
		private static readonly global::Caffeine.Jni.JMethod removeNode_mid22;
		private static readonly global::Caffeine.Jni.JMethod absolutePath_mid23;
		private static readonly global::Caffeine.Jni.JMethod putByteArray_mid24;
		private static readonly global::Caffeine.Jni.JMethod addNodeChangeListener_mid25;
		private static readonly global::Caffeine.Jni.JMethod addPreferenceChangeListener_mid26;
		private static readonly global::Caffeine.Jni.JMethod childrenNames_mid27;
		private static readonly global::Caffeine.Jni.JMethod exportNode_mid28;
		private static readonly global::Caffeine.Jni.JMethod exportSubtree_mid29;
		private static readonly global::Caffeine.Jni.JMethod isUserNode_mid30;
		private static readonly global::Caffeine.Jni.JMethod nodeExists_mid31;
		private static readonly global::Caffeine.Jni.JMethod removeNodeChangeListener_mid32;
		private static readonly global::Caffeine.Jni.JMethod removePreferenceChangeListener_mid33;
		static AbstractPreferences()
		{
			clazz = global::Caffeine.Jni.JClass.ForName("java/util/prefs/AbstractPreferences");
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/String;)V");
			parent_mid2 = clazz.GetMethod("parent", "()Ljava/util/prefs/Preferences;");
			// The descriptor lists two String parameters and a String result, so get takes a key
			// and a second String and returns a String reference.
			get_mid3 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			put_mid4 = clazz.GetMethod("put", "(Ljava/lang/String;Ljava/lang/String;)V");
			toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			getBoolean_mid6 = clazz.GetMethod("getBoolean", "(Ljava/lang/String;Z)Z");
			putBoolean_mid7 = clazz.GetMethod("putBoolean", "(Ljava/lang/String;Z)V");
			getInt_mid8 = clazz.GetMethod("getInt", "(Ljava/lang/String;I)I");
			putInt_mid9 = clazz.GetMethod("putInt", "(Ljava/lang/String;I)V");
			getLong_mid10 = clazz.GetMethod("getLong", "(Ljava/lang/String;J)J");
			putLong_mid11 = clazz.GetMethod("putLong", "(Ljava/lang/String;J)V");
			getFloat_mid12 = clazz.GetMethod("getFloat", "(Ljava/lang/String;F)F");
			putFloat_mid13 = clazz.GetMethod("putFloat", "(Ljava/lang/String;F)V");
			getDouble_mid14 = clazz.GetMethod("getDouble", "(Ljava/lang/String;D)D");
			putDouble_mid15 = clazz.GetMethod("putDouble", "(Ljava/lang/String;D)V");
			clear_mid16 = clazz.GetMethod("clear", "()V");
			flush_mid17 = clazz.GetMethod("flush", "()V");
			// A leading [ in a descriptor marks an array, so ()[Ljava/lang/String; returns a
			// String array and [B is a byte array.
			keys_mid18 = clazz.GetMethod("keys", "()[Ljava/lang/String;");
			sync_mid19 = clazz.GetMethod("sync", "()V");
			node_mid20 = clazz.GetMethod("node", "(Ljava/lang/String;)Ljava/util/prefs/Preferences;");
			getByteArray_mid21 = clazz.GetMethod("getByteArray", "(Ljava/lang/String;[B)[B");
			removeNode_mid22 = clazz.GetMethod("removeNode", "()V");
			absolutePath_mid23 = clazz.GetMethod("absolutePath", "()Ljava/lang/String;");
			putByteArray_mid24 = clazz.GetMethod("putByteArray", "(Ljava/lang/String;[B)V");
			addNodeChangeListener_mid25 = clazz.GetMethod("addNodeChangeListener", "(Ljava/util/prefs/NodeChangeListener;)V");
			addPreferenceChangeListener_mid26 = clazz.GetMethod("addPreferenceChangeListener", "(Ljava/util/prefs/PreferenceChangeListener;)V");
			childrenNames_mid27 = clazz.GetMethod("childrenNames", "()[Ljava/lang/String;");
			exportNode_mid28 = clazz.GetMethod("exportNode", "(Ljava/io/OutputStream;)V");
			exportSubtree_mid29 = clazz.GetMethod("exportSubtree", "(Ljava/io/OutputStream;)V");
			isUserNode_mid30 = clazz.GetMethod("isUserNode", "()Z");
			nodeExists_mid31 = clazz.GetMethod("nodeExists", "(Ljava/lang/String;)Z");
			removeNodeChangeListener_mid32 = clazz.GetMethod("removeNodeChangeListener", "(Ljava/util/prefs/NodeChangeListener;)V");
			removePreferenceChangeListener_mid33 = clazz.GetMethod("removePreferenceChangeListener", "(Ljava/util/prefs/PreferenceChangeListener;)V");
		}
		/// <summary>
		/// Lets a subclass create a new Java object through a constructor handle it supplies, with
		/// args in that constructor's parameter order.
		/// </summary>
		protected AbstractPreferences(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Wraps a Java object that already exists. The type is abstract, so this runs only from a
		/// subclass constructor such as AbstractPreferencesJNIImpl's.
		/// </summary>
		public AbstractPreferences(global::Caffeine.Jni.JObject other) : base(other)
		{
		}
		/// <summary>
		/// Declared with new to hide the inherited property, so AbstractPreferences.JClass yields
		/// this class rather than Preferences.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		/// <summary>
		/// Calls with no argument array and wraps the returned Java string reference in a new C#
		/// java.lang.String.
		/// </summary>
		public override global::java.lang.String name()
		{
			global::Caffeine.Jni.JMethod _jm = name_mid0;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this));
			return _ret;
		}
		/// <summary>
		/// The key goes into slot 0 to match the single-String descriptor; CallVoid discards any
		/// result.
		/// </summary>
		public override void @remove(global::java.lang.String arg0)
		{
			global::Caffeine.Jni.JMethod _jm = remove_mid1;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// Preferences is abstract, so the returned Java reference is wrapped in the concrete
		/// PreferencesJNIImpl. The C# type of the result therefore does not reflect the Java
		/// object's own class.
		/// </summary>
		public override global::java.util.prefs.Preferences parent()
		{
			global::Caffeine.Jni.JMethod _jm = parent_mid2;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jm.CallObject(this))
			;
			return _ret;
		}
		/// <summary>
		/// Slot order must follow the descriptor: arg0 is the first String and arg1 the second.
		/// Swapping the two assignments would send each value to the wrong Java parameter.
		/// </summary>
		public override global::java.lang.String @get(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::Caffeine.Jni.JMethod _jm = get_mid3;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this, _jargs));
			return _ret;
		}
		public override void put(global::java.lang.String arg0, global::java.lang.String arg1)
		{
			global::Caffeine.Jni.JMethod _jm = put_mid4;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		public override global::java.lang.String toString()
		{
			global::Caffeine.Jni.JMethod _jm = toString_mid5;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this));
			return _ret;
		}
		/// <summary>
		/// The bool arg1 is boxed into the argument array, and CallBoolean hands the Java boolean
		/// back directly as a C# bool, with no wrapper object.
		/// </summary>
		public override bool getBoolean(global::java.lang.String arg0, bool arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getBoolean_mid6;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			bool _ret = _jm.CallBoolean(this, _jargs)
			;
			return _ret;
		}
		public override void putBoolean(global::java.lang.String arg0, bool arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putBoolean_mid7;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// Same pattern with an int. For example, getInt(k, 5) packs {k, 5} and returns whatever
		/// int the Java call yields.
		/// </summary>
		public override int getInt(global::java.lang.String arg0, int arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getInt_mid8;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			int _ret = _jm.CallInt(this, _jargs)
			;
			return _ret;
		}
		public override void putInt(global::java.lang.String arg0, int arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putInt_mid9;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// A C# long is 64 bits like Java's long (J in the descriptor), so no value range is lost
		/// either way.
		/// </summary>
		public override long getLong(global::java.lang.String arg0, long arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getLong_mid10;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			long _ret = _jm.CallLong(this, _jargs)
			;
			return _ret;
		}
		public override void putLong(global::java.lang.String arg0, long arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putLong_mid11;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// A C# float and a Java float (F) are both 32-bit IEEE 754, so the value crosses
		/// unchanged.
		/// </summary>
		public override float getFloat(global::java.lang.String arg0, float arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getFloat_mid12;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			float _ret = _jm.CallFloat(this, _jargs)
			;
			return _ret;
		}
		public override void putFloat(global::java.lang.String arg0, float arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putFloat_mid13;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// Both doubles are 64-bit IEEE 754 (D), so the value crosses unchanged.
		/// </summary>
		public override double getDouble(global::java.lang.String arg0, double arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getDouble_mid14;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			double _ret = _jm.CallDouble(this, _jargs)
			;
			return _ret;
		}
		public override void putDouble(global::java.lang.String arg0, double arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putDouble_mid15;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// No-argument calls such as this one pass only the target object and build no argument
		/// array.
		/// </summary>
		public override void clear()
		{
			global::Caffeine.Jni.JMethod _jm = clear_mid16;
			_jm.CallVoid(this);
		}
		public override void flush()
		{
			global::Caffeine.Jni.JMethod _jm = flush_mid17;
			_jm.CallVoid(this);
		}
		/// <summary>
		/// The Java String[] reference is wrapped as a JObjectArray, and its Elements are cast to
		/// java.lang.String[]. The cast requires Elements to actually hold that array type at run
		/// time.
		/// </summary>
		public override global::java.lang.String[] keys()
		{
			global::Caffeine.Jni.JMethod _jm = keys_mid18;
			global::Caffeine.Jni.JObjectArray _jarr = new global::Caffeine.Jni.JObjectArray(_jm.CallObject(this));
			global::java.lang.String[] _ret = (global::java.lang.String[])((global::Caffeine.Jni.JArray)(_jarr)).Elements;
			return _ret;
		}
		public override void sync()
		{
			global::Caffeine.Jni.JMethod _jm = sync_mid19;
			_jm.CallVoid(this);
		}
		/// <summary>
		/// Same wrapping as parent: the path string is the only argument, and the returned node is
		/// held in a PreferencesJNIImpl.
		/// </summary>
		public override global::java.util.prefs.Preferences node(global::java.lang.String arg0)
		{
			global::Caffeine.Jni.JMethod _jm = node_mid20;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			global::java.util.prefs.Preferences _ret = new global::java.util.prefs.PreferencesJNIImpl(_jm.CallObject(this, _jargs))
			;
			return _ret;
		}
		/// <summary>
		/// The C# byte[] in slot 1 matches the [B parameter. The returned reference is wrapped as a
		/// JByteArray, and its Elements are cast to byte[].
		/// </summary>
		public override byte[] getByteArray(global::java.lang.String arg0, byte[] arg1)
		{
			global::Caffeine.Jni.JMethod _jm = getByteArray_mid21;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			global::Caffeine.Jni.JByteArray _jarr = new global::Caffeine.Jni.JByteArray(_jm.CallObject(this, _jargs));
			byte[] _ret = (byte[])((global::Caffeine.Jni.JArray)(_jarr)).Elements;
			return _ret;
		}
		/// <summary>
		/// Void call with no arguments, acting on the Java node this wrapper refers to.
		/// </summary>
		public override void removeNode()
		{
			global::Caffeine.Jni.JMethod _jm = removeNode_mid22;
			_jm.CallVoid(this);
		}
		public override global::java.lang.String absolutePath()
		{
			global::Caffeine.Jni.JMethod _jm = absolutePath_mid23;
			global::java.lang.String _ret = new global::java.lang.String(_jm.CallObject(this));
			return _ret;
		}
		/// <summary>
		/// The byte[] goes into slot 1 unconverted, matching the [B in the descriptor.
		/// </summary>
		public override void putByteArray(global::java.lang.String arg0, byte[] arg1)
		{
			global::Caffeine.Jni.JMethod _jm = putByteArray_mid24;
			object[] _jargs = new object[2];
			_jargs[(0)] = arg0;
			_jargs[(1)] = arg1;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// The listener wrapper is handed to Java in slot 0; the add and remove pairs below all
		/// follow this one-argument pattern with their own handles.
		/// </summary>
		public override void addNodeChangeListener(global::java.util.prefs.NodeChangeListener arg0)
		{
			global::Caffeine.Jni.JMethod _jm = addNodeChangeListener_mid25;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		public override void addPreferenceChangeListener(global::java.util.prefs.PreferenceChangeListener arg0)
		{
			global::Caffeine.Jni.JMethod _jm = addPreferenceChangeListener_mid26;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// Same conversion as keys: the returned Java String[] is wrapped as a JObjectArray and
		/// cast.
		/// </summary>
		public override global::java.lang.String[] childrenNames()
		{
			global::Caffeine.Jni.JMethod _jm = childrenNames_mid27;
			global::Caffeine.Jni.JObjectArray _jarr = new global::Caffeine.Jni.JObjectArray(_jm.CallObject(this));
			global::java.lang.String[] _ret = (global::java.lang.String[])((global::Caffeine.Jni.JArray)(_jarr)).Elements;
			return _ret;
		}
		/// <summary>
		/// The stream wrapper is passed in slot 0; exportSubtree uses the identical pattern through
		/// its own handle.
		/// </summary>
		public override void exportNode(global::java.io.OutputStream arg0)
		{
			global::Caffeine.Jni.JMethod _jm = exportNode_mid28;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		public override void exportSubtree(global::java.io.OutputStream arg0)
		{
			global::Caffeine.Jni.JMethod _jm = exportSubtree_mid29;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// No arguments; the Java boolean is read directly through CallBoolean.
		/// </summary>
		public override bool isUserNode()
		{
			global::Caffeine.Jni.JMethod _jm = isUserNode_mid30;
			bool _ret = _jm.CallBoolean(this)
			;
			return _ret;
		}
		/// <summary>
		/// The path goes into slot 0, and the Java boolean result comes back as a C# bool.
		/// </summary>
		public override bool nodeExists(global::java.lang.String arg0)
		{
			global::Caffeine.Jni.JMethod _jm = nodeExists_mid31;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			bool _ret = _jm.CallBoolean(this, _jargs)
			;
			return _ret;
		}
		public override void removeNodeChangeListener(global::java.util.prefs.NodeChangeListener arg0)
		{
			global::Caffeine.Jni.JMethod _jm = removeNodeChangeListener_mid32;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
		/// <summary>
		/// Like every wrapper method here, it does no checking of its own, so null or invalid input
		/// reaches the Java call unchanged.
		/// </summary>
		public override void removePreferenceChangeListener(global::java.util.prefs.PreferenceChangeListener arg0)
		{
			global::Caffeine.Jni.JMethod _jm = removePreferenceChangeListener_mid33;
			object[] _jargs = new object[1];
			_jargs[(0)] = arg0;
			_jm.CallVoid(this, _jargs);
		}
	}
}
