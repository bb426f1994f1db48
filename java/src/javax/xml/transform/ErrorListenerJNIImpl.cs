namespace javax.xml.transform {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.transform.ErrorListener"/>.
    /// </summary>
    public sealed class ErrorListenerJNIImpl : global::java.lang.Object, ErrorListener {

        /// <summary>
        /// One handle for each severity level; all three take the same TransformerException
        /// descriptor.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod error_mid0;
        private static readonly Caffeine.Jni.JMethod warning_mid1;
        private static readonly Caffeine.Jni.JMethod fatalError_mid2;

        static ErrorListenerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/transform/ErrorListener");
            // The three descriptors are the same, so only the method name tells the handles apart;
            // mixing up a name would silently send the report to the wrong severity.
            error_mid0 = clazz.GetMethod("error", "(Ljavax/xml/transform/TransformerException;)V");
            warning_mid1 = clazz.GetMethod("warning", "(Ljavax/xml/transform/TransformerException;)V");
            fatalError_mid2 = clazz.GetMethod("fatalError", "(Ljavax/xml/transform/TransformerException;)V");
        }

        /// <summary>
        /// Contructs a <see cref="ErrorListenerJNIImpl"/> from an existing object.
        /// </summary>
        public ErrorListenerJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract void error(class javax.xml.transform.TransformerException arg0);
        // (Ljavax/xml/transform/TransformerException;)V
        public void error(TransformerException arg0)
        {
            // The exception object is passed as an argument, not thrown; whether processing goes
            // on is up to the Java listener.
            error_mid0.CallVoid(this, arg0);
        }

        // abstract void warning(class javax.xml.transform.TransformerException arg0);
        // (Ljavax/xml/transform/TransformerException;)V
        public void warning(TransformerException arg0)
        {
            warning_mid1.CallVoid(this, arg0);
        }

        // abstract void fatalError(class javax.xml.transform.TransformerException arg0);
        // (Ljavax/xml/transform/TransformerException;)V
        public void fatalError(TransformerException arg0)
        {
            // Unlike error and warning, the Java contract does not expect processing to go on
            // after this call.
            fatalError_mid2.CallVoid(this, arg0);
        }

    }

}
