/*
 * Wraps java.rmi.activation.ActivationException and its subclass UnknownObjectException. Each
 * class caches its Java constructor handles in a static constructor. The protected constructor
 * that takes a handle lets UnknownObjectException create its own Java type through
 * ActivationException's chain. ActivationException also forwards getCause and getMessage to Java,
 * wrapping the results in new Throwable and String wrappers; UnknownObjectException adds no
 * methods and inherits these.
 */
namespace java.rmi.activation
{
    using global::System;
    using global::Caffeine.Jni;

    public class ActivationException : global::java.lang.Exception
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JMethod getCause_mid0;
        private static readonly Caffeine.Jni.JMethod getMessage_mid1;
        
        static ActivationException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/ActivationException");
            
            // There are three constructor descriptors: message and cause, message only, and no
            // arguments. The public constructors below use them in that order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("()V");
            getCause_mid0 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }
        
        public ActivationException(global::java.lang.String arg0, global::java.lang.Throwable arg1) : base(ctor0, arg0, arg1)
        {
            
        }
        public ActivationException(global::java.lang.String arg0) : base(ctor1, arg0)
        {
            
        }
        public ActivationException() : base(ctor2)
        {
            
        }
        
        protected ActivationException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public ActivationException(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// The cause is wrapped as a plain java.lang.Throwable, so a .NET type test on the result
        /// cannot tell which Java exception subtype it holds.
        /// </summary>
        public override global::java.lang.Throwable getCause()
        {
            return new global::java.lang.Throwable(getCause_mid0.CallObject(this));
        }
        
        public override global::java.lang.String getMessage()
        {
            return new global::java.lang.String(getMessage_mid1.CallObject(this));
        }
    }

    public class UnknownObjectException : global::java.rmi.activation.ActivationException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        static UnknownObjectException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/UnknownObjectException");
            
            // Only the message-only constructor is resolved, so from .NET an
            // UnknownObjectException can be created with a message or by wrapping an existing
            // reference.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }
        
        public UnknownObjectException(global::java.lang.String arg0) : base(ctor0, arg0)
        {
            
        }
        
        protected UnknownObjectException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public UnknownObjectException(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
    }
}
