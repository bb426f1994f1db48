namespace javax.xml.stream {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.stream.XMLReporter"/>.
    /// </summary>
    /// <remarks>
    /// Define an interface to recieve reporting of async error events that occur while processing an XML stream.
    /// </remarks>
    public sealed class XMLReporterJNIImpl : global::java.lang.Object, XMLReporter {

        /// <summary>
        /// Shared by all instances and resolved once.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod report_mid0;

        static XMLReporterJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLReporter");
            // The arguments are message, error type, related information and location, in the
            // order given in this descriptor.
            report_mid0 = clazz.GetMethod("report", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;Ljavax/xml/stream/Location;)V");
        }

        /// <summary>
        /// Contructs a <see cref="XMLReporterJNIImpl"/> from an existing object.
        /// </summary>
        public XMLReporterJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract void report(class java.lang.String arg0, class java.lang.String arg1, class java.lang.Object arg2, class javax.xml.stream.Location arg3);
        // (Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;Ljavax/xml/stream/Location;)V
        public void report(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.Object arg2, Location arg3)
        {
            // Every argument is passed as a reference and none is checked here, so nulls reach the
            // Java reporter as they are.
            report_mid0.CallVoid(this, arg0, arg1, arg2, arg3);
        }

    }

}
