/*
 * Wraps the Java class java/lang/ExceptionInInitializerError. The static constructor resolves
 * three constructors, told apart by their descriptors, plus two instance methods. Each public
 * constructor passes its handle and argument to the LinkageError base. Each method calls its
 * handle on this instance and wraps the returned reference in a new Throwable.
 */
using Caffeine.Jni;
using System;

namespace java.lang
{
    public class ExceptionInInitializerError : LinkageError
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod getException_mid0;
        private static readonly JMethod getCause_mid1;
            
        
        static ExceptionInInitializerError()
        {
            clazz = JClass.ForName(/*NOXLATE*/"java/lang/ExceptionInInitializerError");
            // ctor0 takes a String, ctor1 a Throwable and ctor2 no arguments, matching the three
            // public constructors that use them.
            ctor0 = clazz.GetConstructor(/*NOXLATE*/"(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor(/*NOXLATE*/"(Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor(/*NOXLATE*/"()V");
            getException_mid0 = clazz.GetMethod(/*NOXLATE*/"getException", /*NOXLATE*/"()Ljava/lang/Throwable;");
            getCause_mid1 = clazz.GetMethod(/*NOXLATE*/"getCause", /*NOXLATE*/"()Ljava/lang/Throwable;");
        }
        public ExceptionInInitializerError(String arg0) : base(ctor0, arg0)
        {
        }
        public ExceptionInInitializerError(Throwable arg0) : base(ctor1, arg0)
        {
        }
        public ExceptionInInitializerError() : base(ctor2)
        {
        }
        protected ExceptionInInitializerError(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public ExceptionInInitializerError(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public virtual Throwable getException()
        {
            Throwable retval;
            retval = new Throwable(getException_mid0.CallObject(this));
            return retval;
        }
        /// <summary>
        /// Overrides the base getCause, so calls through a Throwable reference use this class's own
        /// getCause handle and still return a newly wrapped Throwable.
        /// </summary>
        public override Throwable getCause()
        {
            Throwable retval;
            retval = new Throwable(getCause_mid1.CallObject(this));
            return retval;
        }
    }
}
