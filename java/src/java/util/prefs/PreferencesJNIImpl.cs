/*
 * Implements the abstract Preferences wrapper over an existing Java java.util.prefs.Preferences
 * reference, forwarding every overridden member to the JVM. The static constructor first assigns
 * the three length limits as literals, then resolves the Java class and one method handle per
 * forwarded operation. Each override calls its handle on the wrapped reference, passing its
 * arguments in order, and converts the result. Primitives come back directly, strings and nodes
 * are rewrapped as new C# objects, and arrays are read through JObjectArray or JByteArray.
 * Navigating with parent or node yields further PreferencesJNIImpl wrappers.
 */
namespace java.util.prefs {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public sealed class PreferencesJNIImpl : java.util.prefs.Preferences {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Key length limit, assigned the literal 80 in the static constructor rather than read
        /// from the Java class. No method here checks it; keys are passed to Java unchanged.
        /// </summary>
        public static readonly int MAX_KEY_LENGTH;
        
        /// <summary>
        /// Value length limit, the literal 8192. Like the other limits it only informs callers
        /// here: put forwards longer values to Java without checking them.
        /// </summary>
        public static readonly int MAX_VALUE_LENGTH;
        
        /// <summary>
        /// Node name length limit, the literal 80. node and nodeExists pass path strings through
        /// without comparing them to it.
        /// </summary>
        public static readonly int MAX_NAME_LENGTH;
        
        private static readonly Caffeine.Jni.JMethod name_mid0;
        
        private static readonly Caffeine.Jni.JMethod remove_mid1;
        
        private static readonly Caffeine.Jni.JMethod parent_mid2;
        
        private static readonly Caffeine.Jni.JMethod get_mid3;
        
        private static readonly Caffeine.Jni.JMethod put_mid4;
        
        private static readonly Caffeine.Jni.JMethod getBoolean_mid5;
        
        private static readonly Caffeine.Jni.JMethod putBoolean_mid6;
        
        private static readonly Caffeine.Jni.JMethod getInt_mid7;
        
        private static readonly Caffeine.Jni.JMethod putInt_mid8;
        
        private static readonly Caffeine.Jni.JMethod getLong_mid9;
        
        private static readonly Caffeine.Jni.JMethod putLong_mid10;
        
        private static readonly Caffeine.Jni.JMethod getFloat_mid11;
        
        private static readonly Caffeine.Jni.JMethod putFloat_mid12;
        
        private static readonly Caffeine.Jni.JMethod getDouble_mid13;
        
        private static readonly Caffeine.Jni.JMethod putDouble_mid14;
        
        private static readonly Caffeine.Jni.JMethod clear_mid15;
        
        private static readonly Caffeine.Jni.JMethod flush_mid16;
        
        private static readonly Caffeine.Jni.JMethod keys_mid17;
        
        private static readonly Caffeine.Jni.JMethod sync_mid18;
        
        private static readonly Caffeine.Jni.JMethod node_mid19;
        
        private static readonly Caffeine.Jni.JMethod getByteArray_mid20;
        
        private static readonly Caffeine.Jni.JMethod removeNode_mid21;
        
        private static readonly Caffeine.Jni.JMethod absolutePath_mid22;
        
        private static readonly Caffeine.Jni.JMethod putByteArray_mid23;
        
        private static readonly Caffeine.Jni.JMethod addNodeChangeListener_mid24;
        
        private static readonly Caffeine.Jni.JMethod addPreferenceChangeListener_mid25;
        
        private static readonly Caffeine.Jni.JMethod childrenNames_mid26;
        
        private static readonly Caffeine.Jni.JMethod exportNode_mid27;
        
        private static readonly Caffeine.Jni.JMethod exportSubtree_mid28;
        
        private static readonly Caffeine.Jni.JMethod isUserNode_mid29;
        
        private static readonly Caffeine.Jni.JMethod nodeExists_mid30;
        
        private static readonly Caffeine.Jni.JMethod removeNodeChangeListener_mid31;
        
        private static readonly Caffeine.Jni.JMethod removePreferenceChangeListener_mid32;
        
        private static readonly Caffeine.Jni.JMethod toString_mid38;
        
        /// <summary>
        /// The limits are assigned before the class lookup. The descriptors follow JNI signature
        /// syntax, where J is long, F is float, D is double, Z is boolean, [B is a byte array and
        /// [Ljava/lang/String; is a String array.
        /// </summary>
        static PreferencesJNIImpl() {
            MAX_KEY_LENGTH = 80;
            MAX_VALUE_LENGTH = 8192;
            MAX_NAME_LENGTH = 80;
            clazz = Caffeine.Jni.JClass.ForName("java/util/prefs/Preferences");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            remove_mid1 = clazz.GetMethod("remove", "(Ljava/lang/String;)V");
            parent_mid2 = clazz.GetMethod("parent", "()Ljava/util/prefs/Preferences;");
            // get takes the key and a default String and returns a String. The default is
            // forwarded as given, so the Java side decides when it applies.
            get_mid3 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            put_mid4 = clazz.GetMethod("put", "(Ljava/lang/String;Ljava/lang/String;)V");
            // Each typed getter pairs with a putter of the same type. The getter takes the key
            // plus a default of that primitive and returns that primitive; the putter takes the
            // same pair and returns void. For example, getLong is (Ljava/lang/String;J)J and
            // putLong is (Ljava/lang/String;J)V.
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
            // toString is resolved on the Preferences class, so the JNI call dispatches to the
            // Java object's own toString override.
            toString_mid38 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        
        /// <summary>
        /// The only constructor. It adopts an existing Java Preferences reference, because the Java
        /// class is abstract and this wrapper never constructs a Java object itself.
        /// </summary>
        public PreferencesJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public override java.lang.String name() {
            java.lang.String res = new java.lang.String(name_mid0.CallObject(this));
            return res;
        }
        
        public override void remove(java.lang.String arg0) {
            remove_mid1.CallVoid(this, arg0);
        }
        
        /// <summary>
        /// The parent reference is wrapped in a new PreferencesJNIImpl, so it supports the same
        /// forwarding as this instance. No wrapper is cached, so two calls give distinct C# objects
        /// for the same Java node.
        /// </summary>
        public override java.util.prefs.Preferences parent() {
            PreferencesJNIImpl res = new PreferencesJNIImpl(parent_mid2.CallObject(this));
            return res;
        }
        
        public override java.lang.String get(java.lang.String arg0, java.lang.String arg1) {
            // The returned String is wrapped in a new C# java.lang.String, whether it is the
            // stored value or the default the Java side fell back to.
            java.lang.String res = new java.lang.String(get_mid3.CallObject(this, arg0, arg1));
            return res;
        }
        
        public override void put(java.lang.String arg0, java.lang.String arg1) {
            put_mid4.CallVoid(this, arg0, arg1);
        }
        
        public override bool getBoolean(java.lang.String arg0, bool arg1) {
            // The boolean comes straight from the JNI call. The other typed getters below likewise
            // return their primitive without wrapping.
            bool res = getBoolean_mid5.CallBoolean(this, arg0, arg1);
            return res;
        }
        
        public override void putBoolean(java.lang.String arg0, bool arg1) {
            putBoolean_mid6.CallVoid(this, arg0, arg1);
        }
        
        public override int getInt(java.lang.String arg0, int arg1) {
            int res = getInt_mid7.CallInt(this, arg0, arg1);
            return res;
        }
        
        public override void putInt(java.lang.String arg0, int arg1) {
            putInt_mid8.CallVoid(this, arg0, arg1);
        }
        
        public override long getLong(java.lang.String arg0, long arg1) {
            long res = getLong_mid9.CallLong(this, arg0, arg1);
            return res;
        }
        
        public override void putLong(java.lang.String arg0, long arg1) {
            putLong_mid10.CallVoid(this, arg0, arg1);
        }
        
        public override float getFloat(java.lang.String arg0, float arg1) {
            float res = getFloat_mid11.CallFloat(this, arg0, arg1);
            return res;
        }
        
        public override void putFloat(java.lang.String arg0, float arg1) {
            putFloat_mid12.CallVoid(this, arg0, arg1);
        }
        
        public override double getDouble(java.lang.String arg0, double arg1) {
            double res = getDouble_mid13.CallDouble(this, arg0, arg1);
            return res;
        }
        
        public override void putDouble(java.lang.String arg0, double arg1) {
            putDouble_mid14.CallVoid(this, arg0, arg1);
        }
        
        public override void clear() {
            clear_mid15.CallVoid(this);
        }
        
        public override void flush() {
            // flush and sync take no arguments; all the persistence work they trigger happens on
            // the Java side.
            flush_mid16.CallVoid(this);
        }
        
        public override java.lang.String[] keys() {
            // The String array reference is wrapped as a JObjectArray, and its Elements are cast
            // to java.lang.String[]. If Elements holds any other array type, the cast throws
            // InvalidCastException.
            JObjectArray _j_res = new JObjectArray(keys_mid17.CallObject(this));
            java.lang.String[] res = (java.lang.String[])_j_res.Elements;
            return res;
        }
        
        public override void sync() {
            sync_mid18.CallVoid(this);
        }
        
        public override java.util.prefs.Preferences node(java.lang.String arg0) {
            // node passes the path string to Java and wraps the returned node. As with parent,
            // each call makes a fresh wrapper.
            PreferencesJNIImpl res = new PreferencesJNIImpl(node_mid19.CallObject(this, arg0));
            return res;
        }
        
        public override byte[] getByteArray(java.lang.String arg0, byte[] arg1) {
            // The default array arg1 is forwarded with the key. The Java byte array that comes
            // back is exposed through JByteArray, and its Elements are cast to byte[].
            JByteArray _j_res = new JByteArray(getByteArray_mid20.CallObject(this, arg0, arg1));
            byte[] res = (byte[])_j_res.Elements;
            return res;
        }
        
        public override void removeNode() {
            removeNode_mid21.CallVoid(this);
        }
        
        public override java.lang.String absolutePath() {
            java.lang.String res = new java.lang.String(absolutePath_mid22.CallObject(this));
            return res;
        }
        
        public override void putByteArray(java.lang.String arg0, byte[] arg1) {
            putByteArray_mid23.CallVoid(this, arg0, arg1);
        }
        
        public override void addNodeChangeListener(java.util.prefs.NodeChangeListener arg0) {
            addNodeChangeListener_mid24.CallVoid(this, arg0);
        }
        
        public override void addPreferenceChangeListener(java.util.prefs.PreferenceChangeListener arg0) {
            addPreferenceChangeListener_mid25.CallVoid(this, arg0);
        }
        
        public override java.lang.String[] childrenNames() {
            // Converted the same way as keys: wrapped as a JObjectArray, with its Elements cast to
            // java.lang.String[].
            JObjectArray _j_res = new JObjectArray(childrenNames_mid26.CallObject(this));
            java.lang.String[] res = (java.lang.String[])_j_res.Elements;
            return res;
        }
        
        public override void exportNode(java.io.OutputStream arg0) {
            // exportNode writes only this node, while exportSubtree also writes its descendants.
            // Both write to the given OutputStream wrapper and return nothing.
            exportNode_mid27.CallVoid(this, arg0);
        }
        
        public override void exportSubtree(java.io.OutputStream arg0) {
            exportSubtree_mid28.CallVoid(this, arg0);
        }
        
        public override bool isUserNode() {
            bool res = isUserNode_mid29.CallBoolean(this);
            return res;
        }
        
        public override bool nodeExists(java.lang.String arg0) {
            // nodeExists forwards the path string and returns the JNI boolean directly.
            bool res = nodeExists_mid30.CallBoolean(this, arg0);
            return res;
        }
        
        public override void removeNodeChangeListener(java.util.prefs.NodeChangeListener arg0) {
            removeNodeChangeListener_mid31.CallVoid(this, arg0);
        }
        
        public override void removePreferenceChangeListener(java.util.prefs.PreferenceChangeListener arg0) {
            removePreferenceChangeListener_mid32.CallVoid(this, arg0);
        }
        
        public override java.lang.String toString() {
            java.lang.String res = new java.lang.String(toString_mid38.CallObject(this));
            return res;
        }
    }
}
