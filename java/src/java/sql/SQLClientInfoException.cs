/*
 * Wraps java/sql/SQLClientInfoException for .NET. The static constructor resolves nine Java
 * constructors and getFailedProperties by JNI descriptor, and each public .NET constructor
 * forwards one handle with its arguments to the SQLException base. With no using for System,
 * String here names java.lang.String, so string arguments must be Java string wrappers.
 */
using Caffeine.Jni;
using java.lang;
using java.util;

namespace java.sql
{
    public class SQLClientInfoException : SQLException
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        private readonly static JConstructor ctor2;
        private readonly static JConstructor ctor3;
        private readonly static JConstructor ctor4;
        private readonly static JConstructor ctor5;
        private readonly static JConstructor ctor6;
        private readonly static JConstructor ctor7;
        private readonly static JConstructor ctor8;

        private readonly static JMethod getFailedProperties_mid0;
        static SQLClientInfoException()
        {
            clazz = JClass.ForName("java/sql/SQLClientInfoException");
            // Handle numbering follows lookup order, not parameter count: ctor5 is the no-argument
            // form and ctor0 the message, map and cause form. Each .NET constructor must keep
            // using the handle whose descriptor matches its parameters.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Map;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/util/Map;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/util/Map;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/util/Map;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/util/Map;Ljava/lang/Throwable;)V");
            ctor5 = clazz.GetConstructor("()V");
            ctor6 = clazz.GetConstructor("(Ljava/util/Map;)V");
            ctor7 = clazz.GetConstructor("(Ljava/util/Map;Ljava/lang/Throwable;)V");
            ctor8 = clazz.GetConstructor("(Ljava/lang/String;Ljava/util/Map;)V");

            getFailedProperties_mid0 = clazz.GetMethod("getFailedProperties", "()Ljava/util/Map;");
        }
        public SQLClientInfoException(String arg0, Map arg1, Throwable arg2) : base(ctor0,arg0,arg1,arg2) {}

        public SQLClientInfoException(String arg0, String arg1, Map arg2) : base(ctor1,arg0,arg1,arg2) {}

        public SQLClientInfoException(String arg0, String arg1, Map arg2, Throwable arg3) : base(ctor2,arg0,arg1,arg2,arg3) {}

        public SQLClientInfoException(String arg0, String arg1, int arg2, Map arg3) : base(ctor3,arg0,arg1,arg2,arg3) {}

        public SQLClientInfoException(String arg0, String arg1, int arg2, Map arg3, Throwable arg4) : base(ctor4,arg0,arg1,arg2,arg3,arg4) {}

        public SQLClientInfoException() : base(ctor5) {}

        public SQLClientInfoException(Map arg0) : base(ctor6,arg0) {}

        /// <summary>
        /// Map and Throwable are Java-side wrapper types, so a .NET dictionary or exception cannot
        /// be passed.
        /// </summary>
        public SQLClientInfoException(Map arg0, Throwable arg1) : base(ctor7,arg0,arg1) {}

        public SQLClientInfoException(String arg0, Map arg1) : base(ctor8,arg0,arg1) {}

        protected SQLClientInfoException(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public SQLClientInfoException(Caffeine.Jni.JObject other) : base(other) {}
    
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        public virtual Map getFailedProperties()
        {  
            // The returned map is wrapped in the concrete MapJNIImpl, a new wrapper on each call,
            // and handed back typed as Map.
            java.util.Map ret = new java.util.MapJNIImpl(
                getFailedProperties_mid0.CallObject(this));
            return ret;
        }
    }
}
