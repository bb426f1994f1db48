namespace javax.xml.stream {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.stream.XMLResolver"/>.
    /// </summary>
    /// <remarks>
    /// Interface which the user can implement if it resolves external entities. Such an object need to be registered via XMLInputFactory.setXMLResolver.
    /// </remarks>
    public sealed class XMLResolverJNIImpl : global::java.lang.Object, XMLResolver {

        /// <summary>
        /// Shared by all instances and resolved once.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod resolveEntity_mid0;

        static XMLResolverJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLResolver");
            // The return type is java.lang.Object because a resolver may give back several kinds
            // of result, not one fixed type.
            resolveEntity_mid0 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Contructs a <see cref="XMLResolverJNIImpl"/> from an existing object.
        /// </summary>
        public XMLResolverJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // abstract class java.lang.Object resolveEntity(class java.lang.String arg0, class java.lang.String arg1, class java.lang.String arg2, class java.lang.String arg3);
        // (Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Object;
        public global::java.lang.Object resolveEntity(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::java.lang.String arg3)
        {
            // The result is wrapped as a plain Object; a caller who wants a stream or an event
            // reader has to check it and convert it.
            global::java.lang.Object result = new global::java.lang.Object(resolveEntity_mid0.CallObject(this, arg0, arg1, arg2, arg3)); return result;
        }

    }

}
