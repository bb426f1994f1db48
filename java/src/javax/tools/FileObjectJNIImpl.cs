/*
 * Wraps a Java FileObject so C# code can call its nine methods through JNI. The static constructor
 * resolves the interface class and caches one method handle per method, looked up by name and JNI
 * type descriptor. Every instance method then invokes its cached handle on this object, packing
 * its arguments into an object array. A primitive result is returned directly, and a returned
 * reference is wrapped in the matching C# wrapper type.
 */
using System;
using Caffeine.Jni;

namespace javax.tools
{
    public sealed class FileObjectJNIImpl : java.lang.Object, FileObject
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
        static FileObjectJNIImpl()
        {
            // The descriptors below must match the Java signatures exactly. For example "()J"
            // reads as no parameters returning long, which is why getLastModified uses CallLong,
            // and "(Z)" marks the single boolean parameter of getCharContent and openReader.
            clazz = JClass.ForName("javax/tools/FileObject");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            delete_mid1 = clazz.GetMethod("delete", "()Z");
            getLastModified_mid2 = clazz.GetMethod("getLastModified", "()J");
            toUri_mid3 = clazz.GetMethod("toUri", "()Ljava/net/URI;");
            getCharContent_mid4 = clazz.GetMethod("getCharContent", "(Z)Ljava/lang/CharSequence;");
            openInputStream_mid5 = clazz.GetMethod("openInputStream", "()Ljava/io/InputStream;");
            openOutputStream_mid6 = clazz.GetMethod("openOutputStream", "()Ljava/io/OutputStream;");
            openReader_mid7 = clazz.GetMethod("openReader", "(Z)Ljava/io/Reader;");
            openWriter_mid8 = clazz.GetMethod("openWriter", "()Ljava/io/Writer;");
        }

        /// <summary>
        /// Wraps an existing Java reference, and every method below acts on that reference.
        /// </summary>
        public FileObjectJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }

        public java.lang.String getName()
        {
            java.lang.String __ret = new java.lang.String(getName_mid0.CallObject (this, new object[]{}));
            return __ret;
        }

        public bool delete()
        {
            // CallBoolean pairs with the Z return in the descriptor; each method here uses the
            // Call variant that matches its descriptor's return type.
            bool __ret = delete_mid1.CallBoolean (this, new object[]{});
            return __ret;
        }

        public long getLastModified()
        {
            long __ret = getLastModified_mid2.CallLong (this, new object[]{});
            return __ret;
        }

        public java.net.URI toUri()
        {
            java.net.URI __ret = new java.net.URI(toUri_mid3.CallObject (this, new object[]{}));
            return __ret;
        }

        public java.lang.CharSequence getCharContent(bool arg0)
        {
            // The boolean is passed as given in the object array. The returned CharSequence
            // reference is wrapped in CharSequenceJNIImpl, since the Java result is typed only by
            // its interface.
            java.lang.CharSequence __ret = new java.lang.CharSequenceJNIImpl(getCharContent_mid4.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public java.io.InputStream openInputStream()
        {
            java.io.InputStream __ret = new java.io.InputStreamJNIImpl(openInputStream_mid5.CallObject (this, new object[]{}));
            return __ret;
        }

        public java.io.OutputStream openOutputStream()
        {
            java.io.OutputStream __ret = new java.io.OutputStreamJNIImpl(openOutputStream_mid6.CallObject (this, new object[]{}));
            return __ret;
        }

        public java.io.Reader openReader(bool arg0)
        {
            java.io.Reader __ret = new java.io.ReaderJNIImpl(openReader_mid7.CallObject (this, new object[]{arg0}));
            return __ret;
        }

        public java.io.Writer openWriter()
        {
            java.io.Writer __ret = new java.io.WriterJNIImpl(openWriter_mid8.CallObject (this, new object[]{}));
            return __ret;
        }
    }
}
