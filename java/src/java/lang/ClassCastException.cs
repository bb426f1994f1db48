/*
 * Wraps java.lang.ClassCastException. The static constructor resolves the no-argument and
 * message-taking Java constructors, and the public constructors create a new Java exception
 * through them.
 */
using System;
using Caffeine.Jni;

namespace java.lang {

    public class ClassCastException: RuntimeException {
        private static readonly JClass clazz;
        static ClassCastException() {   
            clazz = JClass.ForName("java/lang/ClassCastException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public ClassCastException(): base(ctor0){ }
        public ClassCastException(String arg0): base(ctor1, arg0){ }
        protected ClassCastException(JConstructor ctr, params object[] args): base(ctr, args){ }
        /// <summary>
        /// Wraps a Java exception reference that already exists, without creating a new object.
        /// </summary>
        public ClassCastException(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;


    }
}
