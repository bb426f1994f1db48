/*
 * Wraps a Java object implementing java.sql.RowId so C# code can call its methods through JNI. The
 * static constructor looks up the interface class and four method IDs once, and each instance
 * method then calls the matching Java method on the wrapped object and turns the result into a C#
 * value.
 */
using System;
using Caffeine.Jni;

namespace java.sql
{
    public sealed class RowIdJNIImpl : java.lang.Object, RowId
    {
        private static readonly JClass clazz;
        private static readonly JMethod equals_mid0;
        private static readonly JMethod toString_mid1;
        private static readonly JMethod hashCode_mid2;
        private static readonly JMethod getBytes_mid3;

        static RowIdJNIImpl()
        {
	    // The methods are looked up on the interface, so each call goes to whichever class the
	    // wrapped object really has.
	    clazz = JClass.ForName("java/sql/RowId");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getBytes_mid3 = clazz.GetMethod("getBytes", "()[B");
        }

        public RowIdJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass {
          get { return clazz; }
        }
        
        public bool equals(java.lang.Object arg0) {
            bool __rm__;
            __rm__ = equals_mid0.CallBoolean(this, new object[] { arg0 });
            return __rm__;
        }
        public java.lang.String toString() {
            java.lang.String __rm__;
            __rm__ = new java.lang.String(toString_mid1.CallObject(this, new object[0]));
            return __rm__;
        }
        public int hashCode() {
            int __rm__;
            __rm__ = hashCode_mid2.CallInt(this, new object[0]);
            return __rm__;
        }
        public byte[] getBytes() {
            JObject o1;
            o1 = getBytes_mid3.CallObject(this, new object[0]);
            global::Caffeine.Jni.JByteArray __rm__;
            // The returned Java byte array is wrapped and its Elements are handed back as a C#
            // byte[].
            __rm__ = new JByteArray(o1);
            return (byte[])(object)((JArray)__rm__).Elements;
        }
    }
}
