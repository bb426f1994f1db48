/*
 * Represents the Java StAX stream exception on the C# side. Six public constructors each create a
 * new Java exception through a JNI constructor handle chosen by descriptor, while the JObject
 * constructor wraps an exception that already exists in Java. The two getters call Java methods on
 * that object and wrap their results in C# types.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.xml.stream
{
    public class XMLStreamException: java.lang.Exception
    {
        private static readonly JClass clazz;

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;

        private static readonly JMethod getLocation_mid0;
        private static readonly JMethod getNestedException_mid1;

        static XMLStreamException()
        {
            clazz = JClass.ForName("javax/xml/stream/XMLStreamException");
            // Constructor descriptors carry no name and always return V, so the parameter list
            // alone picks the Java constructor; ctor1, for example, takes a String, a Location and
            // a Throwable.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/stream/Location;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljavax/xml/stream/Location;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("()V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");

            getLocation_mid0 = clazz.GetMethod("getLocation", "()Ljavax/xml/stream/Location;");
            getNestedException_mid1 = clazz.GetMethod("getNestedException", "()Ljava/lang/Throwable;");
        }




    public XMLStreamException(java.lang.String arg0, javax.xml.stream.Location arg1) : base(ctor0, arg0, arg1)
    {
    }

    public XMLStreamException(java.lang.String arg0, javax.xml.stream.Location arg1, java.lang.Throwable arg2) : base(ctor1, arg0, arg1, arg2)
    {
    }

    public XMLStreamException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor2, arg0, arg1)
    {
    }

    public XMLStreamException() : base(ctor3)
    {
    }

    public XMLStreamException(java.lang.String arg0) : base(ctor4, arg0)
    {
    }

    public XMLStreamException(java.lang.Throwable arg0) : base(ctor5, arg0)
    {
    }


    /// <summary>
    /// For subclasses: forwards their own constructor handle and arguments to java.lang.Exception.
    /// </summary>
    protected  XMLStreamException(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    public XMLStreamException(JObject other) : base(other)
    {
    }


            public static JClass JClass {
            get {
                return clazz;
            }
        }



    public virtual javax.xml.stream.Location getLocation()
    {
        // Wraps the returned Java Location in LocationJNIImpl; this line, not the Java object's
        // class, fixes the C# type.
        var __ret = new LocationJNIImpl(getLocation_mid0.CallObject(this));
        return __ret;
    }

    public virtual java.lang.Throwable getNestedException()
    {
        // Wrapped as the base java.lang.Throwable, so a more specific Java exception type is not
        // reflected in the C# object's type.
        var __ret = new java.lang.Throwable(getNestedException_mid1.CallObject(this));
        return __ret;
    }

    }
}
