/*
 * Wraps Java's BatchUpdateException so C# code can create one through any of its ten Java
 * constructors or read the update counts from an existing one. The static constructor resolves
 * each constructor by its JNI descriptor into ctor0 to ctor9. Every public C# constructor hands
 * its matching handle and arguments to the SQLException base, which builds the Java object.
 * getUpdateCounts calls its cached method and turns the returned Java int array into a C# int
 * array.
 */
using Caffeine.Jni;

namespace java.sql
{
    public class BatchUpdateException : SQLException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;
        private static readonly JConstructor ctor6;
        private static readonly JConstructor ctor7;
        private static readonly JConstructor ctor8;
        private static readonly JConstructor ctor9;
        private static readonly JMethod getUpdateCounts_mid0;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static BatchUpdateException()
        {
            clazz = JClass.ForName("java/sql/BatchUpdateException");
            // If any lookup here throws, the type initializer fails and every later use of this
            // class fails too, so each descriptor must match a constructor the Java class really
            // has.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("([ILjava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;[ILjava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;[ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I[ILjava/lang/Throwable;)V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I[I)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;[I)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;[I)V");
            ctor8 = clazz.GetConstructor("([I)V");
            ctor9 = clazz.GetConstructor("()V");
            getUpdateCounts_mid0 = clazz.GetMethod("getUpdateCounts", "()[I");
        }
        public BatchUpdateException(java.lang.Throwable arg0) : base(ctor0, arg0) { }
        public BatchUpdateException(int[] arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1) { }
        public BatchUpdateException(java.lang.String arg0, int[] arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2) { }
        public BatchUpdateException(java.lang.String arg0, java.lang.String arg1, int[] arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3) { }
        public BatchUpdateException(java.lang.String arg0, java.lang.String arg1, int arg2, int[] arg3, java.lang.Throwable arg4) : base(ctor4, arg0, arg1, arg2, arg3, arg4) { }
        public BatchUpdateException(java.lang.String arg0, java.lang.String arg1, int arg2, int[] arg3) : base(ctor5, arg0, arg1, arg2, arg3) { }
        public BatchUpdateException(java.lang.String arg0, java.lang.String arg1, int[] arg2) : base(ctor6, arg0, arg1, arg2) { }
        public BatchUpdateException(java.lang.String arg0, int[] arg1) : base(ctor7, arg0, arg1) { }
        public BatchUpdateException(int[] arg0) : base(ctor8, arg0) { }
        public BatchUpdateException() : base(ctor9) { }
        protected BatchUpdateException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public BatchUpdateException(JObject other) : base(other) { }
        public virtual int[] getUpdateCounts()
        {
            var _method = getUpdateCounts_mid0;
            var _self = this;
            JObject _result_obj;
            _result_obj = _method.CallObject(_self);
            // The raw result is a Java array reference; JIntArray gives access to its elements,
            // which are then cast to the C# array type returned.
            JIntArray _arr = new JIntArray(_result_obj);
            return (int[])_arr.Elements;
        }
    }
}
