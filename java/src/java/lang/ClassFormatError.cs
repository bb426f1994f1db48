/*
 * Wraps java.lang.ClassFormatError, a LinkageError subclass. The static constructor looks up the
 * "()V" and "(Ljava/lang/String;)V" constructors once, and the public constructors build a new
 * Java error through them.
 */
using System;
using Caffeine.Jni;

namespace java.lang {

    public class ClassFormatError: LinkageError {
        private static readonly JClass clazz;
        static ClassFormatError() {   
            clazz = JClass.ForName("java/lang/ClassFormatError");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        public ClassFormatError(): base(ctor0){ }
        public ClassFormatError(String arg0): base(ctor1, arg0){ }
        /// <summary>
        /// Lets subclasses supply their own Java constructor and arguments.
        /// </summary>
        protected ClassFormatError(JConstructor ctr, params object[] args): base(ctr, args){ }
        public ClassFormatError(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;


    }
}
