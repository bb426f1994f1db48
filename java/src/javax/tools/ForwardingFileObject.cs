/*
 * Wraps a Java javax.tools.ForwardingFileObject so C# code can call its file methods through JNI.
 * The static constructor resolves the Java class and one method handle per wrapped method, each
 * keyed by name and JNI signature. Every instance method then calls its handle on the wrapped
 * object and wraps any returned object reference in a C# type. No Java constructor is resolved, so
 * instances come from an existing JObject or from a subclass passing its own constructor handle to
 * the protected constructor. The methods are virtual, so a C# subclass can override them.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.tools
{
    public class ForwardingFileObject : java.lang.Object, FileObject
    {
        private static readonly JClass clazz;
        private static readonly JMethod getName_mid0;
        private static readonly JMethod delete_mid1;
        private static readonly JMethod getLastModified_mid2;
        private static readonly JMethod toUri_mid3;
        private static readonly JMethod getCharContent_mid4;
        private static readonly JMethod openInputStream_mid5;
        private static readonly JMethod openOutputStream_mid6;
        private static readonly JMethod openReader_mid7;
        private static readonly JMethod openWriter_mid8;

        static ForwardingFileObject()
        {
            clazz = JClass.ForName("javax/tools/ForwardingFileObject");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            delete_mid1 = clazz.GetMethod("delete", "()Z");
            // J in the descriptor is a 64-bit Java long, which matches the C# long returned by
            // getLastModified.
            getLastModified_mid2 = clazz.GetMethod("getLastModified", "()J");
            toUri_mid3 = clazz.GetMethod("toUri", "()Ljava/net/URI;");
            // The descriptor (Z)Ljava/lang/CharSequence; takes a Java boolean and returns a
            // CharSequence; openReader below uses the same boolean-argument form.
            getCharContent_mid4 = clazz.GetMethod("getCharContent", "(Z)Ljava/lang/CharSequence;");
            openInputStream_mid5 = clazz.GetMethod("openInputStream", "()Ljava/io/InputStream;");
            openOutputStream_mid6 = clazz.GetMethod("openOutputStream", "()Ljava/io/OutputStream;");
            openReader_mid7 = clazz.GetMethod("openReader", "(Z)Ljava/io/Reader;");
            openWriter_mid8 = clazz.GetMethod("openWriter", "()Ljava/io/Writer;");
        }

        protected ForwardingFileObject(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public ForwardingFileObject(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }

        public virtual java.lang.String getName()
        {
            java.lang.String temp = new java.lang.String(getName_mid0.CallObject(this));
            return temp;
        }

        public virtual bool delete()
        {
            bool temp = delete_mid1.CallBoolean(this);
            return temp;
        }

        public virtual long getLastModified()
        {
            long temp = getLastModified_mid2.CallLong(this);
            return temp;
        }

        public virtual java.net.URI toUri()
        {
            // java.net.URI is wrapped directly in its own class rather than in a JNIImpl wrapper.
            java.net.URI temp = new java.net.URI(toUri_mid3.CallObject(this));
            return temp;
        }

        public virtual java.lang.CharSequence getCharContent(bool arg0)
        {
            // CharSequence is returned through the concrete CharSequenceJNIImpl wrapper, the same
            // pattern the stream, reader and writer methods below use for their return types.
            java.lang.CharSequenceJNIImpl temp = new java.lang.CharSequenceJNIImpl(getCharContent_mid4.CallObject(this, arg0));
            return temp;
        }

        public virtual java.io.InputStream openInputStream()
        {
            java.io.InputStreamJNIImpl temp = new java.io.InputStreamJNIImpl(openInputStream_mid5.CallObject(this));
            return temp;
        }

        public virtual java.io.OutputStream openOutputStream()
        {
            java.io.OutputStreamJNIImpl temp = new java.io.OutputStreamJNIImpl(openOutputStream_mid6.CallObject(this));
            return temp;
        }

        public virtual java.io.Reader openReader(bool arg0)
        {
            java.io.ReaderJNIImpl temp = new java.io.ReaderJNIImpl(openReader_mid7.CallObject(this, arg0));
            return temp;
        }

        public virtual java.io.Writer openWriter()
        {
            java.io.WriterJNIImpl temp = new java.io.WriterJNIImpl(openWriter_mid8.CallObject(this));
            return temp;
        }
    }
}
