/*
 * Wraps the Java classes java.lang.SecurityException and java.security.AccessControlException as
 * .NET types whose calls go through JNI handles. Each class resolves its Java class by
 * slash-separated name once in its static constructor and caches the constructor and method
 * handles in static readonly fields, which all instances share. Public constructors pick the
 * cached handle whose JNI descriptor matches their parameters and pass it up the base chain. The
 * JObject constructor instead wraps a reference that already exists on the Java side.
 */
namespace java.lang
{
    using global::System;
    using global::Caffeine.Jni;

    public class SecurityException : global::java.lang.RuntimeException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        
        static SecurityException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/SecurityException");
            
            // Descriptor strings use the JNI form: parameter types in parentheses, then the return
            // type, with V for void. "(Ljava/lang/Throwable;)V" selects the cause-only
            // constructor.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }
        
        public SecurityException(global::java.lang.Throwable arg0) : base(ctor0, arg0)
        {
            
        }
        public SecurityException(String arg0, global::java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
            
        }
        public SecurityException(String arg0) : base(ctor2, arg0)
        {
            
        }
        public SecurityException() : base(ctor3)
        {
            
        }
        
        /// <summary>
        /// Lets subclasses such as AccessControlException send their own constructor handles up the
        /// chain, so the Java object created is of the subclass type, not SecurityException.
        /// </summary>
        protected SecurityException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public SecurityException(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
    }
}

namespace java.security
{
    using global::System;
    using global::Caffeine.Jni;

    public class AccessControlException : global::java.lang.SecurityException
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod getPermission_mid0;
        
        static AccessControlException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/AccessControlException");
            
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/security/Permission;)V");
            getPermission_mid0 = clazz.GetMethod("getPermission", "()Ljava/security/Permission;");
        }
        
        public AccessControlException(global::java.lang.String arg0) : base(ctor0, arg0)
        {
            
        }
        public AccessControlException(global::java.lang.String arg0, global::java.security.Permission arg1) : base(ctor1, arg0, arg1)
        {
            
        }
        
        protected AccessControlException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public AccessControlException(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// Each call builds a fresh PermissionJNIImpl around the object the Java method returns, so
        /// two calls give two distinct .NET wrapper objects.
        /// </summary>
        public virtual global::java.security.Permission getPermission()
        {
            return new PermissionJNIImpl(getPermission_mid0.CallObject(this));
        }
    }
}
