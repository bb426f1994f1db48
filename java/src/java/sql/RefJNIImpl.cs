/*
 * Wraps an existing Java object that implements java.sql.Ref. The static constructor resolves four
 * method IDs against the interface once. Each method calls its ID on the wrapped reference,
 * wrapping object results in java.lang.Object and the base type name in java.lang.String.
 */
using Caffeine.Jni;
using java.lang;
using java.util;
using java.sql;

namespace java.sql {
    public sealed class RefJNIImpl : Object, Ref {
        static readonly JClass clazz;

        static readonly JMethod getObject_mid0;
        static readonly JMethod getObject_mid1;
        static readonly JMethod setObject_mid2;
        static readonly JMethod getBaseTypeName_mid3;

        static RefJNIImpl() {
            clazz = JClass.ForName("java/sql/Ref");

            // The two getObject IDs differ only by descriptor: one takes no arguments and the
            // other takes a java.util.Map.
            getObject_mid0 = clazz.GetMethod("getObject", "()Ljava/lang/Object;");
            getObject_mid1 = clazz.GetMethod("getObject", "(Ljava/util/Map;)Ljava/lang/Object;");
            setObject_mid2 = clazz.GetMethod("setObject", "(Ljava/lang/Object;)V");
            getBaseTypeName_mid3 = clazz.GetMethod("getBaseTypeName", "()Ljava/lang/String;");
        }

        public RefJNIImpl(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public java.lang.Object getObject() {
            return new java.lang.Object(getObject_mid0.CallObject(this));
        }

        public java.lang.Object getObject(Map/*!*/ arg0) {
            return new java.lang.Object(getObject_mid1.CallObject(this, arg0));
        }

        /// <summary>
        /// The value goes as the single Java Object argument, and the void descriptor means nothing
        /// comes back.
        /// </summary>
        public void setObject(java.lang.Object arg0) {
            setObject_mid2.CallVoid(this, arg0);
        }

        public String getBaseTypeName() {
            return new String(getBaseTypeName_mid3.CallObject(this));
        }
        
    }
}
