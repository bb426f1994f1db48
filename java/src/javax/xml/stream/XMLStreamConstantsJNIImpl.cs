namespace javax.xml.stream {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.xml.stream.XMLStreamConstants"/>.
    /// </summary>
    /// <remarks>
    /// The constants returned from different methods and their meanings are listed in the API reference.
    /// </remarks>
    public sealed class XMLStreamConstantsJNIImpl : global::java.lang.Object, XMLStreamConstants {

        /// <summary>
        /// Only the class is resolved here; no method handles are needed, since the constants are
        /// held as .NET fields.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        static XMLStreamConstantsJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/xml/stream/XMLStreamConstants");
        }

        /// <summary>
        /// Constructs a <see cref="XMLStreamConstantsJNIImpl"/> from an existing object.
        /// </summary>
        public XMLStreamConstantsJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        /// <summary>
        /// START_ELEMENT = 1
        /// </summary>
        public static readonly int START_ELEMENT = 1;
        /// <summary>
        /// END_ELEMENT = 2
        /// </summary>
        public static readonly int END_ELEMENT = 2;
        /// <summary>
        /// PROCESSING_INSTRUCTION = 3
        /// </summary>
        public static readonly int PROCESSING_INSTRUCTION = 3;
        /// <summary>
        /// CHARACTERS = 4
        /// </summary>
        public static readonly int CHARACTERS = 4;
        /// <summary>
        /// COMMENT = 5
        /// </summary>
        public static readonly int COMMENT = 5;
        /// <summary>
        /// SPACE = 6
        /// </summary>
        public static readonly int SPACE = 6;
        /// <summary>
        /// START_DOCUMENT = 7
        /// </summary>
        public static readonly int START_DOCUMENT = 7;
        /// <summary>
        /// END_DOCUMENT = 8
        /// </summary>
        public static readonly int END_DOCUMENT = 8;
        /// <summary>
        /// ENTITY_REFERENCE = 9
        /// </summary>
        public static readonly int ENTITY_REFERENCE = 9;
        /// <summary>
        /// ATTRIBUTE = 10
        /// </summary>
        public static readonly int ATTRIBUTE = 10;
        /// <summary>
        /// DTD = 11
        /// </summary>
        public static readonly int DTD = 11;
        /// <summary>
        /// CDATA = 12
        /// </summary>
        public static readonly int CDATA = 12;
        /// <summary>
        /// NAMESPACE = 13
        /// </summary>
        public static readonly int NAMESPACE = 13;
        /// <summary>
        /// NOTATION_DECLARATION = 14
        /// </summary>
        public static readonly int NOTATION_DECLARATION = 14;
        /// <summary>
        /// ENTITY_DECLARATION = 15
        /// </summary>
        public static readonly int ENTITY_DECLARATION = 15;
    }

}
