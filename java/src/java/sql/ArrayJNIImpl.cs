/*
 * Implements the .NET java.sql.Array interface by calling Java's java.sql.Array interface over JNI
 * on the wrapped object. The method handles are resolved once, from JNI descriptors on the
 * interface class, so each call dispatches to whichever Java class implements the interface.
 * Results are wrapped again: arrays as plain Object proxies, result sets as ResultSetJNIImpl and
 * names as String.
 */
using java.sql;

namespace java.sql
{
	using java.util;
	using java.lang;
    using Caffeine.Jni;

    public sealed class ArrayJNIImpl : java.lang.Object, java.sql.Array
    {
        private static readonly JClass clazz = JClass.ForName("java/sql/Array");
        private static readonly JMethod getArray_mid0 = clazz.GetMethod("getArray", "(JI)Ljava/lang/Object;");
        private static readonly JMethod getArray_mid1 = clazz.GetMethod("getArray", "(Ljava/util/Map;)Ljava/lang/Object;");
        private static readonly JMethod getArray_mid2 = clazz.GetMethod("getArray", "()Ljava/lang/Object;");
        private static readonly JMethod getArray_mid3 = clazz.GetMethod("getArray", "(JILjava/util/Map;)Ljava/lang/Object;");
        private static readonly JMethod free_mid4 = clazz.GetMethod("free", "()V");
        private static readonly JMethod getBaseType_mid5 = clazz.GetMethod("getBaseType", "()I");
        private static readonly JMethod getBaseTypeName_mid6 = clazz.GetMethod("getBaseTypeName", "()Ljava/lang/String;");
        private static readonly JMethod getResultSet_mid7 = clazz.GetMethod("getResultSet", "(JI)Ljava/sql/ResultSet;");
        private static readonly JMethod getResultSet_mid8 = clazz.GetMethod("getResultSet", "(JILjava/util/Map;)Ljava/sql/ResultSet;");
        private static readonly JMethod getResultSet_mid9 = clazz.GetMethod("getResultSet", "()Ljava/sql/ResultSet;");
        private static readonly JMethod getResultSet_mid10 = clazz.GetMethod("getResultSet", "(Ljava/util/Map;)Ljava/sql/ResultSet;");

        public ArrayJNIImpl(JObject other)
            : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// arg0 is the 1-based JDBC index of the first element and arg1 is the count, so
        /// getArray(1, 3) asks for the first three elements. The result comes back as an untyped
        /// Object proxy.
        /// </summary>
        public Object getArray(long arg0, int arg1)
        {
            return new Object(getArray_mid0.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// The Map is passed through to Java as the SQL-to-Java type map for custom types.
        /// </summary>
        public Object getArray(java.util.Map arg0)
        {
            return new Object(getArray_mid1.CallObject(this, arg0));
        }

        public Object getArray()
        {
            return new Object(getArray_mid2.CallObject(this));
        }

        public Object getArray(long arg0, int arg1, java.util.Map arg2)
        {
            return new Object(getArray_mid3.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Under the JDBC contract, further calls on this array are invalid after free; this proxy
        /// keeps no state that records it.
        /// </summary>
        public void free()
        {
            free_mid4.CallVoid(this);
        }

        public int getBaseType()
        {
            return getBaseType_mid5.CallInt(this);
        }

        public java.lang.String getBaseTypeName()
        {
            return new java.lang.String(getBaseTypeName_mid6.CallObject(this));
        }

        /// <summary>
        /// Follows the same index and count rules as getArray(long, int), but the elements come
        /// back as rows of a ResultSet wrapped in ResultSetJNIImpl.
        /// </summary>
        public java.sql.ResultSet getResultSet(long arg0, int arg1)
        {
            return new ResultSetJNIImpl(getResultSet_mid7.CallObject(this, arg0, arg1));
        }

        public java.sql.ResultSet getResultSet(long arg0, int arg1, java.util.Map arg2)
        {
            return new ResultSetJNIImpl(getResultSet_mid8.CallObject(this, arg0, arg1, arg2));
        }

        public java.sql.ResultSet getResultSet()
        {
            return new ResultSetJNIImpl(getResultSet_mid9.CallObject(this));
        }

        public java.sql.ResultSet getResultSet(java.util.Map arg0)
        {
            return new ResultSetJNIImpl(getResultSet_mid10.CallObject(this, arg0));
        }
    }
}
