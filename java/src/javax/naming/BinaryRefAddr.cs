/*
 * Exposes the Java javax.naming.BinaryRefAddr class to C#. An instance is made either by
 * constructing a new Java object through one of two resolved constructors or by adopting an
 * existing reference. Its methods forward to handles resolved once in the static constructor and
 * wrap any reference result.
 */
using System;
using Caffeine.Jni;

namespace javax.naming {
    public class BinaryRefAddr : RefAddr {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod toString_mid1;
        private static readonly JMethod hashCode_mid2;
        private static readonly JMethod getContent_mid3;

        static BinaryRefAddr() {
            clazz = JClass.ForName("javax/naming/BinaryRefAddr");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;[B)V");
            // Descriptor "(Ljava/lang/String;[BII)V" is the four-argument form: a String, a byte
            // array and two ints, returning void.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;[BII)V");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getContent_mid3 = clazz.GetMethod("getContent", "()Ljava/lang/Object;");
        }

        public BinaryRefAddr(java.lang.String arg0, byte[] arg1)
            : base(ctor0, arg0, arg1) {}

        /// <summary>
        /// arg2 and arg3 are the two Java ints; in the Java API they give a start offset and a
        /// length within arg1.
        /// </summary>
        public BinaryRefAddr(java.lang.String arg0, byte[] arg1, int arg2, int arg3)
            : base(ctor1, arg0, arg1, arg2, arg3) {}

        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments up to RefAddr.
        /// </summary>
        protected BinaryRefAddr(JConstructor ctr, params object[] args)
            : base(ctr, args) {}

        public BinaryRefAddr(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public override bool equals(java.lang.Object arg0)
        {
            bool __ret = equals_mid0.CallBoolean(this, arg0);
            return __ret;
        }

        public override java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid1.CallObject(this));
            return __ret;
        }

        public override int hashCode()
        {
            int __ret = hashCode_mid2.CallInt(this);
            return __ret;
        }

        public override java.lang.Object getContent()
        {
            // The content is wrapped as a plain java.lang.Object, not as a C# byte array, so
            // callers receive a Java reference rather than bytes.
            java.lang.Object __ret = new java.lang.Object(getContent_mid3.CallObject(this));
            return __ret;
        }
    }
}
