namespace javax.security.auth {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.security.auth.Destroyable"/>.
    /// </summary>
    /// <remarks>
    /// A class implementing the Destroyable interface holds cryptograhpic state which can be cleared or nullified. A good example of such a class is KeyStore.PasswordProtection, which holds a password.
    /// </remarks>
    public sealed class DestroyableJNIImpl : global::java.lang.Object, Destroyable {

        /// <summary>
        /// Two handles: one that clears the state and one that asks whether it has been cleared.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod destroy_mid0;
        private static readonly Caffeine.Jni.JMethod isDestroyed_mid1;

        static DestroyableJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/security/auth/Destroyable");
            destroy_mid0 = clazz.GetMethod("destroy", "()V");
            isDestroyed_mid1 = clazz.GetMethod("isDestroyed", "()Z");
        }

        /// <summary>
        /// Contructs a <see cref="DestroyableJNIImpl"/> from an existing object.
        /// </summary>
        public DestroyableJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract void destroy();
        // ()V
        public void destroy()
        {
            // The clearing happens inside the Java object; no .NET copy of that state is kept here
            // for this call to clear.
            destroy_mid0.CallVoid(this);
        }

        // abstract boolean isDestroyed();
        // ()Z
        public bool isDestroyed()
        {
            // "Z" is a Java boolean and maps straight onto a .NET bool.
            bool result = isDestroyed_mid1.CallBoolean(this);
            return result;
        }

    }

}
