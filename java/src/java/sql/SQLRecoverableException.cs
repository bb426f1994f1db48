/*
 * Wraps the JVM class java.sql.SQLRecoverableException so C# code can create and hold its
 * instances through Caffeine.Jni. The static constructor looks up the Java class by its
 * slash-separated name and resolves each Java constructor by its JNI signature. Each public
 * constructor then hands the matching handle and its arguments, boxed into an object array in
 * declaration order, to the SQLException base. The JObject constructor instead wraps a Java object
 * that already exists.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{
    public class SQLRecoverableException : global::java.sql.SQLException
    {
        /// <summary>
        /// Class handle set once in the static constructor; the constructor handles below are all
        /// resolved from it, and the JClass property returns it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JConstructor ctor4;
        private static readonly Caffeine.Jni.JConstructor ctor5;
        private static readonly Caffeine.Jni.JConstructor ctor6;
        private static readonly Caffeine.Jni.JConstructor ctor7;
        static SQLRecoverableException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/sql/SQLRecoverableException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            ctor4 = clazz.GetConstructor("()V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
        }

        public SQLRecoverableException(global::java.lang.Throwable arg0) : base(ctor0, new object[] {
        arg0}) { }

        public SQLRecoverableException(global::java.lang.String arg0, global::java.lang.Throwable arg1) : base(ctor1, new object[] {
        arg0, 
        arg1}) { }

        public SQLRecoverableException(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.Throwable arg2) : base(ctor2, new object[] {
        arg0, 
        arg1, 
        arg2}) { }

        public SQLRecoverableException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2, global::java.lang.Throwable arg3) : base(ctor3, new object[] {
        arg0, 
        arg1, 
        arg2, 
        arg3}) { }

        public SQLRecoverableException() : base(ctor4, new object[] {}) { }

        public SQLRecoverableException(global::java.lang.String arg0) : base(ctor5, new object[] {
        arg0}) { }

        public SQLRecoverableException(global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor6, new object[] {
        arg0, 
        arg1}) { }

        public SQLRecoverableException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2) : base(ctor7, new object[] {
        arg0, 
        arg1, 
        arg2}) { }

        // For sub-classes:
        protected SQLRecoverableException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) { }

        /// <summary>
        /// Wraps an existing Java reference rather than creating a new Java object, so no
        /// constructor handle is used.
        /// </summary>
        public SQLRecoverableException(Caffeine.Jni.JObject other) : base(other) { }

        /// <summary>
        /// Hides the base class's JClass with new, so SQLRecoverableException.JClass yields this
        /// class's handle rather than SQLException's.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
