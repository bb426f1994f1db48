/*
 * Wraps a Java StAX event reader so C# code can pull events from it. Method handles are resolved
 * once against the Java XMLEventReader interface. Each public member forwards to the Java method
 * of the same name on this object and wraps object results in a C# type. Because Java's
 * XMLEventReader extends Iterator, the hasNext, next and remove handles come from the same
 * interface lookup.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.xml.stream
{
    public sealed class XMLEventReaderJNIImpl : java.lang.Object,javax.xml.stream.XMLEventReader,java.util.Iterator
    {
        private static readonly JClass clazz;

        private static readonly JMethod getProperty_mid0;
        private static readonly JMethod hasNext_mid1;
        private static readonly JMethod close_mid2;
        private static readonly JMethod peek_mid3;
        private static readonly JMethod getElementText_mid4;
        private static readonly JMethod nextTag_mid5;
        private static readonly JMethod nextEvent_mid6;
        private static readonly JMethod remove_mid7;
        private static readonly JMethod next_mid8;

        static XMLEventReaderJNIImpl()
        {
            // The class looked up is the Java interface, not a concrete class; JNI method handles
            // taken from an interface can be called on any object that implements it.
            clazz = JClass.ForName("javax/xml/stream/XMLEventReader");

            getProperty_mid0 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
            hasNext_mid1 = clazz.GetMethod("hasNext", "()Z");
            close_mid2 = clazz.GetMethod("close", "()V");
            peek_mid3 = clazz.GetMethod("peek", "()Ljavax/xml/stream/events/XMLEvent;");
            getElementText_mid4 = clazz.GetMethod("getElementText", "()Ljava/lang/String;");
            nextTag_mid5 = clazz.GetMethod("nextTag", "()Ljavax/xml/stream/events/XMLEvent;");
            nextEvent_mid6 = clazz.GetMethod("nextEvent", "()Ljavax/xml/stream/events/XMLEvent;");
            remove_mid7 = clazz.GetMethod("remove", "()V");
            next_mid8 = clazz.GetMethod("next", "()Ljava/lang/Object;");
        }




    /// <summary>
    /// This is the only constructor, so every instance adopts a Java reader reference obtained
    /// elsewhere.
    /// </summary>
    public XMLEventReaderJNIImpl(JObject other) : base(other)
    {
    }


            public static JClass JClass {
            get {
                return clazz;
            }
        }


    public java.lang.Object getProperty(java.lang.String arg0)
    {
        var __ret = new java.lang.Object(getProperty_mid0.CallObject(this, arg0));
        return __ret;
    }

    public bool hasNext()
    {
        var __ret = hasNext_mid1.CallBoolean(this);
        return __ret;
    }

    public void close()
    {
        close_mid2.CallVoid(this);
    }

    /// <summary>
    /// Every event is wrapped in XMLEventJNIImpl whatever subtype the Java reader produced, so
    /// callers see only the XMLEvent interface.
    /// </summary>
    public javax.xml.stream.events.XMLEvent peek()
    {
        var __ret = new javax.xml.stream.events.XMLEventJNIImpl(peek_mid3.CallObject(this));
        return __ret;
    }

    public java.lang.String getElementText()
    {
        var __ret = new java.lang.String(getElementText_mid4.CallObject(this));
        return __ret;
    }

    public javax.xml.stream.events.XMLEvent nextTag()
    {
        var __ret = new javax.xml.stream.events.XMLEventJNIImpl(nextTag_mid5.CallObject(this));
        return __ret;
    }

    public javax.xml.stream.events.XMLEvent nextEvent()
    {
        var __ret = new javax.xml.stream.events.XMLEventJNIImpl(nextEvent_mid6.CallObject(this));
        return __ret;
    }

    public void remove()
    {
        remove_mid7.CallVoid(this);
    }

    /// <summary>
    /// Unlike nextEvent, the Iterator form wraps its result as a plain java.lang.Object, so the
    /// event type is not visible to the C# caller.
    /// </summary>
    public java.lang.Object next()
    {
        var __ret = new java.lang.Object(next_mid8.CallObject(this));
        return __ret;
    }

    }
}
