/*
 * Exposes the Java StAX event factory class to C# through JNI. A static constructor resolves the
 * Java class once and looks up each Java method it mirrors by name and JNI type descriptor,
 * storing each handle in its own read-only field. The static factory methods call the Java static
 * methods through those handles and wrap the returned Java object in XMLEventFactoryJNIImpl. The
 * event-building members are left abstract for subclasses. Because the class is abstract, callers
 * get an instance from newFactory or newInstance rather than constructing one.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.xml.stream
{
    public abstract class XMLEventFactory : java.lang.Object
    {
        /// <summary>
        /// Handle to the Java class, assigned once in the static constructor and returned by the
        /// JClass property; every method lookup below is made through it.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Each Java overload gets its own field, because overloads share a Java name and each
        /// needs a separate handle found by its descriptor; the numeric suffixes keep same-named
        /// overloads, such as the three createAttribute variants, apart.
        /// </summary>
        private static readonly JMethod newInstance_mid0;
        private static readonly JMethod newInstance_mid1;
        private static readonly JMethod setLocation_mid2;
        private static readonly JMethod createAttribute_mid3;
        private static readonly JMethod createAttribute_mid4;
        private static readonly JMethod createAttribute_mid5;
        private static readonly JMethod createComment_mid6;
        private static readonly JMethod createEntityReference_mid7;
        private static readonly JMethod createProcessingInstruction_mid8;
        private static readonly JMethod createCData_mid9;
        private static readonly JMethod createCharacters_mid10;
        private static readonly JMethod createEndDocument_mid11;
        private static readonly JMethod createEndElement_mid12;
        private static readonly JMethod createEndElement_mid13;
        private static readonly JMethod createEndElement_mid14;
        private static readonly JMethod createNamespace_mid15;
        private static readonly JMethod createNamespace_mid16;
        private static readonly JMethod createStartDocument_mid17;
        private static readonly JMethod createStartDocument_mid18;
        private static readonly JMethod createStartDocument_mid19;
        private static readonly JMethod createStartDocument_mid20;
        private static readonly JMethod createStartElement_mid21;
        private static readonly JMethod createStartElement_mid22;
        private static readonly JMethod createStartElement_mid23;
        private static readonly JMethod createStartElement_mid24;
        private static readonly JMethod createDTD_mid25;
        private static readonly JMethod createIgnorableSpace_mid26;
        private static readonly JMethod createSpace_mid27;
        private static readonly JMethod newFactory_mid28;
        private static readonly JMethod newFactory_mid29;

        /// <summary>
        /// Runs once, before the type is first used. If ForName or any lookup throws, C# reports it
        /// as a type initialization failure, and later uses of the type fail the same way.
        /// </summary>
        static XMLEventFactory()
        {
            // Must come first, since every GetMethod and GetStaticMethod call below is made on
            // clazz; the name uses slashes, the JNI form of a fully qualified class name.
            clazz = JClass.ForName("javax/xml/stream/XMLEventFactory");

            // Static Java methods are looked up with GetStaticMethod and instance methods with
            // GetMethod. The descriptor lists parameter types in parentheses and then the return
            // type: here a String and a ClassLoader go in and an XMLEventFactory comes out.
            newInstance_mid0 = clazz.GetStaticMethod("newInstance", "(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLEventFactory;");
            newInstance_mid1 = clazz.GetStaticMethod("newInstance", "()Ljavax/xml/stream/XMLEventFactory;");
            setLocation_mid2 = clazz.GetMethod("setLocation", "(Ljavax/xml/stream/Location;)V");
            createAttribute_mid3 = clazz.GetMethod("createAttribute", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
            createAttribute_mid4 = clazz.GetMethod("createAttribute", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
            createAttribute_mid5 = clazz.GetMethod("createAttribute", "(Ljavax/xml/namespace/QName;Ljava/lang/String;)Ljavax/xml/stream/events/Attribute;");
            createComment_mid6 = clazz.GetMethod("createComment", "(Ljava/lang/String;)Ljavax/xml/stream/events/Comment;");
            createEntityReference_mid7 = clazz.GetMethod("createEntityReference", "(Ljava/lang/String;Ljavax/xml/stream/events/EntityDeclaration;)Ljavax/xml/stream/events/EntityReference;");
            createProcessingInstruction_mid8 = clazz.GetMethod("createProcessingInstruction", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/ProcessingInstruction;");
            createCData_mid9 = clazz.GetMethod("createCData", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
            createCharacters_mid10 = clazz.GetMethod("createCharacters", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
            createEndDocument_mid11 = clazz.GetMethod("createEndDocument", "()Ljavax/xml/stream/events/EndDocument;");
            createEndElement_mid12 = clazz.GetMethod("createEndElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/EndElement;");
            createEndElement_mid13 = clazz.GetMethod("createEndElement", "(Ljavax/xml/namespace/QName;Ljava/util/Iterator;)Ljavax/xml/stream/events/EndElement;");
            createEndElement_mid14 = clazz.GetMethod("createEndElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;)Ljavax/xml/stream/events/EndElement;");
            createNamespace_mid15 = clazz.GetMethod("createNamespace", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/Namespace;");
            createNamespace_mid16 = clazz.GetMethod("createNamespace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Namespace;");
            createStartDocument_mid17 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/StartDocument;");
            createStartDocument_mid18 = clazz.GetMethod("createStartDocument", "()Ljavax/xml/stream/events/StartDocument;");
            createStartDocument_mid19 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;)Ljavax/xml/stream/events/StartDocument;");
            // In a JNI descriptor Z stands for boolean, so this overload takes two Strings and a
            // boolean and returns StartDocument, lining up with the C# overload that takes a bool.
            createStartDocument_mid20 = clazz.GetMethod("createStartDocument", "(Ljava/lang/String;Ljava/lang/String;Z)Ljavax/xml/stream/events/StartDocument;");
            // The Iterator parameters appear only as Ljava/util/Iterator;, so the descriptor
            // records no element type, and the C# signature below takes a plain
            // java.util.Iterator.
            createStartElement_mid21 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;Ljava/util/Iterator;Ljavax/xml/namespace/NamespaceContext;)Ljavax/xml/stream/events/StartElement;");
            createStartElement_mid22 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljavax/xml/stream/events/StartElement;");
            createStartElement_mid23 = clazz.GetMethod("createStartElement", "(Ljavax/xml/namespace/QName;Ljava/util/Iterator;Ljava/util/Iterator;)Ljavax/xml/stream/events/StartElement;");
            createStartElement_mid24 = clazz.GetMethod("createStartElement", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/util/Iterator;Ljava/util/Iterator;)Ljavax/xml/stream/events/StartElement;");
            createDTD_mid25 = clazz.GetMethod("createDTD", "(Ljava/lang/String;)Ljavax/xml/stream/events/DTD;");
            createIgnorableSpace_mid26 = clazz.GetMethod("createIgnorableSpace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
            createSpace_mid27 = clazz.GetMethod("createSpace", "(Ljava/lang/String;)Ljavax/xml/stream/events/Characters;");
            newFactory_mid28 = clazz.GetStaticMethod("newFactory", "(Ljava/lang/String;Ljava/lang/ClassLoader;)Ljavax/xml/stream/XMLEventFactory;");
            newFactory_mid29 = clazz.GetStaticMethod("newFactory", "()Ljavax/xml/stream/XMLEventFactory;");
        }




    /// <summary>
    /// Lets a subclass create a new Java object: ctr selects the Java constructor, and args are
    /// forwarded to it through the base class in the same order.
    /// </summary>
    protected XMLEventFactory(JConstructor ctr, params object[] args) : base(ctr, args)
    {}
    /// <summary>
    /// Wraps a Java object already referenced by other instead of creating a new one.
    /// </summary>
    public XMLEventFactory(JObject other) : base(other)
    {
    }


            /// <summary>
            /// Returns the class handle resolved in the static constructor; reading it also
            /// triggers that constructor if it has not run yet.
            /// </summary>
            public static JClass JClass {
            get {
                return clazz;
            }
        }


    /// <summary>
    /// Passes null as the call target because the Java method is static, with arg0 and arg1 going
    /// in descriptor order, String and then ClassLoader.
    /// </summary>
    public static javax.xml.stream.XMLEventFactory newInstance(java.lang.String arg0, java.lang.ClassLoader arg1)
    {
        // The returned Java object is wrapped in XMLEventFactoryJNIImpl, so the C# result has that
        // concrete type even though the declared return type is the abstract factory.
        var __ret = new XMLEventFactoryJNIImpl(newInstance_mid0.CallObject(null, arg0, arg1));
        return __ret;
    }

    /// <summary>
    /// Same path as the two-argument newInstance, but through the no-argument Java overload, so
    /// nothing is passed after the null target.
    /// </summary>
    public static javax.xml.stream.XMLEventFactory newInstance()
    {
        var __ret = new XMLEventFactoryJNIImpl(newInstance_mid1.CallObject(null));
        return __ret;
    }

    /// <summary>
    /// From here on the event-building members are abstract, so a subclass decides how each call is
    /// carried out; the overloads differ by parameters in the same way as the matching descriptors
    /// resolved above.
    /// </summary>
    public abstract void setLocation(javax.xml.stream.Location arg0);

    public abstract javax.xml.stream.events.Attribute createAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3);

    public abstract javax.xml.stream.events.Attribute createAttribute(java.lang.String arg0, java.lang.String arg1);

    public abstract javax.xml.stream.events.Attribute createAttribute(javax.xml.nameSpace.QName arg0, java.lang.String arg1);

    public abstract javax.xml.stream.events.Comment createComment(java.lang.String arg0);

    public abstract javax.xml.stream.events.EntityReference createEntityReference(java.lang.String arg0, javax.xml.stream.events.EntityDeclaration arg1);

    public abstract javax.xml.stream.events.ProcessingInstruction createProcessingInstruction(java.lang.String arg0, java.lang.String arg1);

    public abstract javax.xml.stream.events.Characters createCData(java.lang.String arg0);

    public abstract javax.xml.stream.events.Characters createCharacters(java.lang.String arg0);

    public abstract javax.xml.stream.events.EndDocument createEndDocument();

    public abstract javax.xml.stream.events.EndElement createEndElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);

    public abstract javax.xml.stream.events.EndElement createEndElement(javax.xml.nameSpace.QName arg0, java.util.Iterator arg1);

    public abstract javax.xml.stream.events.EndElement createEndElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3);

    public abstract javax.xml.stream.events.Namespace createNamespace(java.lang.String arg0, java.lang.String arg1);

    public abstract javax.xml.stream.events.Namespace createNamespace(java.lang.String arg0);

    public abstract javax.xml.stream.events.StartDocument createStartDocument(java.lang.String arg0, java.lang.String arg1);

    public abstract javax.xml.stream.events.StartDocument createStartDocument();

    public abstract javax.xml.stream.events.StartDocument createStartDocument(java.lang.String arg0);

    /// <summary>
    /// arg2 corresponds to the Z in the descriptor for createStartDocument_mid20.
    /// </summary>
    public abstract javax.xml.stream.events.StartDocument createStartDocument(java.lang.String arg0, java.lang.String arg1, bool arg2);

    public abstract javax.xml.stream.events.StartElement createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3, java.util.Iterator arg4, javax.xml.nameSpace.NamespaceContext arg5);

    public abstract javax.xml.stream.events.StartElement createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2);

    public abstract javax.xml.stream.events.StartElement createStartElement(javax.xml.nameSpace.QName arg0, java.util.Iterator arg1, java.util.Iterator arg2);

    public abstract javax.xml.stream.events.StartElement createStartElement(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.util.Iterator arg3, java.util.Iterator arg4);

    public abstract javax.xml.stream.events.DTD createDTD(java.lang.String arg0);

    public abstract javax.xml.stream.events.Characters createIgnorableSpace(java.lang.String arg0);

    public abstract javax.xml.stream.events.Characters createSpace(java.lang.String arg0);

    /// <summary>
    /// On the C# side this mirrors newInstance exactly: the same parameter lists, null target and
    /// XMLEventFactoryJNIImpl wrapping. Only the Java static method invoked differs.
    /// </summary>
    public static javax.xml.stream.XMLEventFactory newFactory(java.lang.String arg0, java.lang.ClassLoader arg1)
    {
        var __ret = new XMLEventFactoryJNIImpl(newFactory_mid28.CallObject(null, arg0, arg1));
        return __ret;
    }

    public static javax.xml.stream.XMLEventFactory newFactory()
    {
        var __ret = new XMLEventFactoryJNIImpl(newFactory_mid29.CallObject(null));
        return __ret;
    }

    }
}
