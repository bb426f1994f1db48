/*
 * Wraps the Java TransformerConfigurationException so C# code can create instances on the Java
 * side and wrap existing ones. The static constructor resolves the class once, then looks up six
 * Java constructors by their JNI signatures. Each public C# constructor forwards its arguments,
 * with the matching handle, to the TransformerException constructor that takes a handle. Because
 * these handles belong to this class, the Java object that gets created is a
 * TransformerConfigurationException and not its base type.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public unsafe class TransformerConfigurationException : TransformerException
    {
        private readonly static JClass clazz;
        /// <summary>
        /// Handles are keyed by signature: for example, ctor4 is (Ljava/lang/String;)V, which takes
        /// one String parameter and returns void.
        /// </summary>
        private readonly static JConstructor ctor0, ctor1, ctor2, ctor3, ctor4, ctor5;

        static TransformerConfigurationException()
        {
            clazz = JClass.ForName("javax/xml/transform/TransformerConfigurationException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/transform/SourceLocator;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/transform/SourceLocator;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor5 = clazz.GetConstructor("()V");
        }

        public TransformerConfigurationException(java.lang.String arg0, SourceLocator arg1, java.lang.Throwable arg2) : base(ctor0, arg0, arg1, arg2)
        {
        }

        public TransformerConfigurationException(java.lang.String arg0, SourceLocator arg1) : base(ctor1, arg0, arg1)
        {
        }

        public TransformerConfigurationException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor2, arg0, arg1)
        {
        }

        public TransformerConfigurationException(java.lang.Throwable arg0) : base(ctor3, arg0)
        {
        }

        public TransformerConfigurationException(java.lang.String arg0) : base(ctor4, arg0)
        {
        }

        public TransformerConfigurationException() : base(ctor5)
        {
        }

        /// <summary>
        /// Lets subclasses pass their own constructor handle up the chain.
        /// </summary>
        protected TransformerConfigurationException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public TransformerConfigurationException(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
