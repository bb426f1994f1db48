/*
 * Wraps the Java transform output target, which can be given as a file, a system identifier
 * string, a character writer or a byte stream. Constructors either create a new Java object
 * through one of five JNI constructor handles or adopt an existing reference. Each getter and
 * setter forwards to the Java method of the same name on that object. The stream and writer
 * getters wrap the Java result in concrete wrapper types.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.xml.transform.stream
{
    public class StreamResult : java.lang.Object,Result
    {
        private static readonly JClass clazz;

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;

        private static readonly JMethod getOutputStream_mid0;
        private static readonly JMethod getSystemId_mid1;
        private static readonly JMethod setSystemId_mid2;
        private static readonly JMethod setSystemId_mid3;
        private static readonly JMethod setOutputStream_mid4;
        private static readonly JMethod getWriter_mid5;
        private static readonly JMethod setWriter_mid6;

        static StreamResult()
        {
            clazz = JClass.ForName("javax/xml/transform/stream/StreamResult");
            // ctor0 to ctor3 each take one argument, in turn File, String, Writer and
            // OutputStream, and ctor4 takes none.
            ctor0 = clazz.GetConstructor("(Ljava/io/File;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/Writer;)V");
            ctor3 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
            ctor4 = clazz.GetConstructor("()V");

            getOutputStream_mid0 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
            getSystemId_mid1 = clazz.GetMethod("getSystemId", "()Ljava/lang/String;");
            // The two setSystemId handles share a name and differ only in descriptor, File versus
            // String, matching the two C# overloads below.
            setSystemId_mid2 = clazz.GetMethod("setSystemId", "(Ljava/io/File;)V");
            setSystemId_mid3 = clazz.GetMethod("setSystemId", "(Ljava/lang/String;)V");
            setOutputStream_mid4 = clazz.GetMethod("setOutputStream", "(Ljava/io/OutputStream;)V");
            getWriter_mid5 = clazz.GetMethod("getWriter", "()Ljava/io/Writer;");
            setWriter_mid6 = clazz.GetMethod("setWriter", "(Ljava/io/Writer;)V");
        }




    /// <summary>
    /// Several one-argument constructors take reference types, so in C# a bare null argument is
    /// ambiguous and needs a cast to choose which Java constructor runs.
    /// </summary>
    public StreamResult(java.io.File arg0) : base(ctor0, arg0)
    {
    }

    public StreamResult(java.lang.String arg0) : base(ctor1, arg0)
    {
    }

    public StreamResult(java.io.Writer arg0) : base(ctor2, arg0)
    {
    }

    public StreamResult(java.io.OutputStream arg0) : base(ctor3, arg0)
    {
    }

    public StreamResult() : base(ctor4)
    {
    }


    protected  StreamResult(JConstructor ctr, params object[] args) : base(ctr, args)
    {}

    public StreamResult(JObject other) : base(other)
    {
    }


            public static JClass JClass {
            get {
                return clazz;
            }
        }



    public virtual java.io.OutputStream getOutputStream()
    {
        // The returned Java stream is wrapped in OutputStreamJNIImpl, whatever the concrete Java
        // class of that stream.
        var __ret = new java.io.OutputStreamJNIImpl(getOutputStream_mid0.CallObject(this));
        return __ret;
    }

    public virtual java.lang.String getSystemId()
    {
        var __ret = new java.lang.String(getSystemId_mid1.CallObject(this));
        return __ret;
    }

    public virtual void setSystemId(java.io.File arg0)
    {
        setSystemId_mid2.CallVoid(this, arg0);
    }

    public virtual void setSystemId(java.lang.String arg0)
    {
        setSystemId_mid3.CallVoid(this, arg0);
    }

    public virtual void setOutputStream(java.io.OutputStream arg0)
    {
        setOutputStream_mid4.CallVoid(this, arg0);
    }

    public virtual java.io.Writer getWriter()
    {
        // Likewise, the Java writer returned is wrapped in WriterJNIImpl.
        var __ret = new java.io.WriterJNIImpl(getWriter_mid5.CallObject(this));
        return __ret;
    }

    public virtual void setWriter(java.io.Writer arg0)
    {
        setWriter_mid6.CallVoid(this, arg0);
    }

    }
}
