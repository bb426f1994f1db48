/*
 * Exposes the Java XMLOutputFactory class to C# through JNI. A static constructor resolves the
 * Java class and its method handles once, before any member of the type is used. The static
 * factory methods call the Java static methods through those handles with no receiver and wrap
 * each returned reference in a new C# object. The abstract instance members leave writer creation
 * and property access to a concrete subclass.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.stream
{
    /// <summary>
    /// Abstract, so a concrete wrapper supplies the instance members; the static methods below
    /// return XMLOutputFactoryJNIImpl objects as this type, so that class derives from this one.
    /// </summary>
    public abstract class XMLOutputFactory : java.lang.Object
    {
        //
        // Java Method bindings
        //
        private static readonly JClass clazz;
        /// <summary>
        /// These handles are assigned only by the static constructor and cannot change afterwards;
        /// the numeric suffix keeps overloads of one Java name apart, such as the two newInstance
        /// signatures.
        /// </summary>
        private static readonly JMethod setProperty_mid0;
        private static readonly JMethod getProperty_mid1;
        private static readonly JMethod newInstance_mid2;
        private static readonly JMethod newInstance_mid3;
        private static readonly JMethod newFactory_mid4;
        private static readonly JMethod newFactory_mid5;
        private static readonly JMethod isPropertySupported_mid6;
        private static readonly JMethod createXMLEventWriter_mid7;
        private static readonly JMethod createXMLEventWriter_mid8;
        private static readonly JMethod createXMLEventWriter_mid9;
        private static readonly JMethod createXMLEventWriter_mid10;
        private static readonly JMethod createXMLStreamWriter_mid11;
        private static readonly JMethod createXMLStreamWriter_mid12;
        private static readonly JMethod createXMLStreamWriter_mid13;
        private static readonly JMethod createXMLStreamWriter_mid14;

        //
        // Constructors
        //
        protected XMLOutputFactory(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Builds the wrapper around a JObject obtained elsewhere instead of taking constructor
        /// arguments for a new Java object.
        /// </summary>
        public XMLOutputFactory(JObject other) : base(other)
        {
        }

        //
        // Abstract Methods
        //
        public abstract void setProperty(java.lang.String arg0, java.lang.Object arg1);

        public abstract java.lang.Object getProperty(java.lang.String arg0);

        public abstract bool isPropertySupported(java.lang.String arg0);

        /// <summary>
        /// The overloads differ only in the output target: a byte stream with or without a second
        /// string, a transform Result, or a character Writer; the descriptors in the static
        /// constructor list the same four shapes.
        /// </summary>
        public abstract javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.OutputStream arg0, java.lang.String arg1);

        public abstract javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.OutputStream arg0);

        public abstract javax.xml.stream.XMLEventWriter createXMLEventWriter(javax.xml.transform.Result arg0);

        public abstract javax.xml.stream.XMLEventWriter createXMLEventWriter(java.io.Writer arg0);

        /// <summary>
        /// Stream-writer counterparts of the event-writer overloads above, taking the same four
        /// kinds of target.
        /// </summary>
        public abstract javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.Writer arg0);

        public abstract javax.xml.stream.XMLStreamWriter createXMLStreamWriter(javax.xml.transform.Result arg0);

        public abstract javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.OutputStream arg0);

        public abstract javax.xml.stream.XMLStreamWriter createXMLStreamWriter(java.io.OutputStream arg0, java.lang.String arg1);

        //
        // Object Methods
        //
        static XMLOutputFactory()
        {
            // Every handle below is looked up on this class, so this assignment must come first;
            // the name uses JNI slash-separated form.
            clazz = JClass.ForName("javax/xml/stream/XMLOutputFactory");
            // Descriptors use JNI type syntax: parameter types in parentheses, then the return
            // type, with V for void and Z for boolean.
            setProperty_mid0 = clazz.GetMethod("setProperty","(Ljava/lang/String;Ljava/lang/Object;)V");
            getProperty_mid1 = clazz.GetMethod("getProperty","(Ljava/lang/String;)Ljava/lang/Object;");
            // The descriptor declares an XMLInputFactory return type, which is why
            // newInstance(String, ClassLoader) below wraps its result as an input factory.
            newInstance_mid2 = clazz.GetStaticMethod("newInstance","(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLInputFactory;");
            newInstance_mid3 = clazz.GetStaticMethod("newInstance","()Ljavax/xml/stream/XMLOutputFactory;");
            // GetStaticMethod is used for the four factory entry points because they are called
            // without a receiver object.
            newFactory_mid4 = clazz.GetStaticMethod("newFactory","(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLOutputFactory;");
            newFactory_mid5 = clazz.GetStaticMethod("newFactory","()Ljavax/xml/stream/XMLOutputFactory;");
            isPropertySupported_mid6 = clazz.GetMethod("isPropertySupported","(Ljava/lang/String;)Z");
            createXMLEventWriter_mid7 = clazz.GetMethod("createXMLEventWriter","(Ljava/io/OutputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLEventWriter;");
            createXMLEventWriter_mid8 = clazz.GetMethod("createXMLEventWriter","(Ljava/io/OutputStream;)Ljavax/xml/stream/XMLEventWriter;");
            createXMLEventWriter_mid9 = clazz.GetMethod("createXMLEventWriter","(Ljavax/xml/transform/Result;)Ljavax/xml/stream/XMLEventWriter;");
            createXMLEventWriter_mid10 = clazz.GetMethod("createXMLEventWriter","(Ljava/io/Writer;)Ljavax/xml/stream/XMLEventWriter;");
            createXMLStreamWriter_mid11 = clazz.GetMethod("createXMLStreamWriter","(Ljava/io/Writer;)Ljavax/xml/stream/XMLStreamWriter;");
            createXMLStreamWriter_mid12 = clazz.GetMethod("createXMLStreamWriter","(Ljavax/xml/transform/Result;)Ljavax/xml/stream/XMLStreamWriter;");
            createXMLStreamWriter_mid13 = clazz.GetMethod("createXMLStreamWriter","(Ljava/io/OutputStream;)Ljavax/xml/stream/XMLStreamWriter;");
            createXMLStreamWriter_mid14 = clazz.GetMethod("createXMLStreamWriter","(Ljava/io/OutputStream;Ljava/lang/String;)Ljavax/xml/stream/XMLStreamWriter;");
        }
        public static JClass JClass 
        {
            get
            {
                return clazz;
            }
        }
        
        //
        // Static Methods
        //
        public static javax.xml.stream.XMLInputFactory newInstance(java.lang.String arg0, java.lang.ClassLoader arg1)
        {
            // The null receiver marks a static call; the returned reference is wrapped whatever it
            // is, so the C# result itself is never null.
            javax.xml.stream.XMLInputFactoryJNIImpl __jret = new javax.xml.stream.XMLInputFactoryJNIImpl(newInstance_mid2.CallObject(null,arg0,arg1));
            return __jret;
        }
        
        public static javax.xml.stream.XMLOutputFactory newInstance()
        {
            // Calls the no-argument static method and wraps the reference in the concrete
            // XMLOutputFactoryJNIImpl.
            javax.xml.stream.XMLOutputFactoryJNIImpl __jret = new javax.xml.stream.XMLOutputFactoryJNIImpl(newInstance_mid3.CallObject(null));
            return __jret;
        }
        
        public static javax.xml.stream.XMLOutputFactory newFactory(java.lang.String arg0, java.lang.ClassLoader arg1)
        {
            // Both arguments go straight to the Java static method; nothing here checks them for
            // null.
            javax.xml.stream.XMLOutputFactoryJNIImpl __jret = new javax.xml.stream.XMLOutputFactoryJNIImpl(newFactory_mid4.CallObject(null,arg0,arg1));
            return __jret;
        }
        
        public static javax.xml.stream.XMLOutputFactory newFactory()
        {
            // Same pattern as newInstance() but through the separately resolved newFactory handle.
            javax.xml.stream.XMLOutputFactoryJNIImpl __jret = new javax.xml.stream.XMLOutputFactoryJNIImpl(newFactory_mid5.CallObject(null));
            return __jret;
        }
        
    }

}
