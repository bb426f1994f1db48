namespace javax.xml.transform {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.transform.URIResolver"/>.
    /// </summary>
    /// <remarks>
    /// An object that implements this interface that can be called by a processor to turn a URI used in document() function into a Source object.
    /// </remarks>
    public sealed class URIResolverJNIImpl : global::java.lang.Object, URIResolver {

        /// <summary>
        /// Shared by all instances and filled once, when the type is first used.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod resolve_mid0;

        static URIResolverJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/transform/URIResolver");
            // The two string arguments appear in this order in the descriptor and must reach
            // CallObject in the same order.
            resolve_mid0 = clazz.GetMethod("resolve", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/transform/Source;");
        }

        /// <summary>
        /// Contructs a <see cref="URIResolverJNIImpl"/> from an existing object.
        /// </summary>
        public URIResolverJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract class javax.xml.transform.Source resolve(class java.lang.String arg0, class java.lang.String arg1);
        // (Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/transform/Source;
        public Source resolve(global::java.lang.String arg0, global::java.lang.String arg1)
        {
            // The Java method is free to return any Source implementation, so the result is
            // wrapped behind the interface, not as a concrete class.
            SourceJNIImpl result = new SourceJNIImpl(resolve_mid0.CallObject(this, arg0, arg1)); return result;
        }

    }

}
