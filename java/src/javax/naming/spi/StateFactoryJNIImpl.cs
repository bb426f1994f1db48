namespace javax.naming.spi {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.naming.spi.StateFactory"/>.
    /// </summary>
    public sealed class StateFactoryJNIImpl : global::java.lang.Object, StateFactory {

        /// <summary>
        /// Shared by all instances and resolved once.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getStateToBind_mid0;

        static StateFactoryJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/spi/StateFactory");
            // The Hashtable is the environment argument; it is declared as a raw Hashtable in the
            // descriptor, and the call must match that exactly.
            getStateToBind_mid0 = clazz.GetMethod("getStateToBind", "(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Contructs a <see cref="StateFactoryJNIImpl"/> from an existing object.
        /// </summary>
        public StateFactoryJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract class java.lang.Object getStateToBind(class java.lang.Object arg0, class javax.naming.Name arg1, class javax.naming.Context arg2, class java.util.Hashtable arg3);
        // (Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;
        public global::java.lang.Object getStateToBind(global::java.lang.Object arg0, Name arg1, Context arg2, global::java.util.Hashtable arg3)
        {
            // The result is wrapped as a plain Object, since the state may be any type; a null
            // result from Java is passed on wrapped as it is.
            global::java.lang.Object result = new global::java.lang.Object(getStateToBind_mid0.CallObject(this, arg0, arg1, arg2, arg3)); return result;
        }

    }

}
