/*
 * Wraps java.io.OutputStreamWriter. The static constructor resolves four constructors and six
 * methods by JNI descriptor, and each C# override forwards to the Java method, so encoding and
 * buffering happen in the Java object. The constructors differ only in how the charset is given:
 * as an encoder, a Charset, a name string, or not at all.
 */
using System;
using Caffeine.Jni;

namespace java.io {

    public class OutputStreamWriter: Writer {
        private static readonly JClass clazz;
        /// <summary>
        /// Overloads such as write are told apart only by descriptor. "([CII)V" takes a char array,
        /// offset and length, "(I)V" takes a single int, and "(Ljava/lang/String;II)V" takes a
        /// string, offset and length.
        /// </summary>
        static OutputStreamWriter() {   
            clazz = JClass.ForName("java/io/OutputStreamWriter");
            ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/nio/charset/CharsetEncoder;)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/nio/charset/Charset;)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
            ctor3 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/lang/String;)V");
            getEncoding_mid0 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
            write_mid1 = clazz.GetMethod("write", "([CII)V");
            write_mid2 = clazz.GetMethod("write", "(I)V");
            write_mid3 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            close_mid4 = clazz.GetMethod("close", "()V");
            flush_mid5 = clazz.GetMethod("flush", "()V");
        }
        public OutputStreamWriter(OutputStream arg0, java.nio.charset.CharsetEncoder arg1): base(ctor0, arg0, arg1){ }
        public OutputStreamWriter(OutputStream arg0, java.nio.charset.Charset arg1): base(ctor1, arg0, arg1){ }
        public OutputStreamWriter(OutputStream arg0): base(ctor2, arg0){ }
        public OutputStreamWriter(OutputStream arg0, java.lang.String arg1): base(ctor3, arg0, arg1){ }
        /// <summary>
        /// Lets subclasses pass their own resolved Java constructor and arguments up to the base.
        /// </summary>
        protected OutputStreamWriter(JConstructor ctr, params object[] args): base(ctr, args){ }
        /// <summary>
        /// Wraps a Java reference that already exists instead of creating a new Java object.
        /// </summary>
        public OutputStreamWriter(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        public virtual java.lang.String getEncoding() {
            // The returned Java string reference is wrapped in a new C# String on each call.
            java.lang.String r = new java.lang.String(getEncoding_mid0.CallObject((JObject)this));
            return r;
        }

        public override void write(char[] arg0, int arg1, int arg2) {
            write_mid1.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// In Java this writes one char, taken from the low 16 bits of the int.
        /// </summary>
        public override void write(int arg0) {
            write_mid2.CallVoid(this, arg0);
        }

        public override void write(java.lang.String arg0, int arg1, int arg2) {
            write_mid3.CallVoid(this, arg0, arg1, arg2);
        }

        public override void close() {
            close_mid4.CallVoid((JObject)this);
        }

        public override void flush() {
            flush_mid5.CallVoid((JObject)this);
        }

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod getEncoding_mid0;
        private static readonly JMethod write_mid1;
        private static readonly JMethod write_mid2;
        private static readonly JMethod write_mid3;
        private static readonly JMethod close_mid4;
        private static readonly JMethod flush_mid5;


    }
}
