/*
 * Wraps java.lang.LinkageError with its three Java constructors, resolved once in the static
 * constructor: one with no arguments, one with a message, and one with a message plus cause.
 */
using System;
using Caffeine.Jni;

namespace java.lang {

    public class LinkageError: Error {
        private static readonly JClass clazz;
        static LinkageError() {   
            clazz = JClass.ForName("java/lang/LinkageError");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        }
        public LinkageError(): base(ctor0){ }
        public LinkageError(String arg0): base(ctor1, arg0){ }
        /// <summary>
        /// Uses the "(Ljava/lang/String;Ljava/lang/Throwable;)V" descriptor, passing the message
        /// and the cause to the Java constructor in that order.
        /// </summary>
        public LinkageError(String arg0, Throwable arg1): base(ctor2, arg0, arg1){ }
        protected LinkageError(JConstructor ctr, params object[] args): base(ctr, args){ }
        /// <summary>
        /// Wraps an existing Java LinkageError reference instead of creating a new one.
        /// </summary>
        public LinkageError(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;


    }
}
