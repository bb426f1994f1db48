/*
 * Gives .NET code access to the static methods of java/security/AccessController. The static
 * constructor resolves each overload by its JNI descriptor, because the four doPrivileged
 * overloads differ only in parameter types. They take a PrivilegedAction or a
 * PrivilegedExceptionAction, with or without an AccessControlContext. Every wrapper passes a typed
 * null as the call target because the Java methods are static, and it wraps any returned object
 * reference in a .NET wrapper.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    public sealed class AccessController : java.lang.Object
    {
        private readonly static JClass clazz;
        private readonly static JMethod checkPermission_mid0;
        private readonly static JMethod doPrivileged_mid1;
        private readonly static JMethod doPrivileged_mid2;
        private readonly static JMethod doPrivileged_mid3;
        private readonly static JMethod doPrivileged_mid4;
        private readonly static JMethod getContext_mid5;
        private readonly static JMethod doPrivilegedWithCombiner_mid6;
        private readonly static JMethod doPrivilegedWithCombiner_mid7;
        static AccessController()
        {
            clazz = JClass.ForName("java/security/AccessController");
            // The handles are told apart only by descriptor, so the .NET overload that uses each
            // one must pass arguments of the types that descriptor lists.
            checkPermission_mid0 = clazz.GetStaticMethod("checkPermission","(Ljava/security/Permission;)V");
            doPrivileged_mid1 = clazz.GetStaticMethod("doPrivileged","(Ljava/security/PrivilegedAction;)Ljava/lang/Object;");
            doPrivileged_mid2 = clazz.GetStaticMethod("doPrivileged","(Ljava/security/PrivilegedExceptionAction;)Ljava/lang/Object;");
            doPrivileged_mid3 = clazz.GetStaticMethod("doPrivileged","(Ljava/security/PrivilegedAction;Ljava/security/AccessControlContext;)Ljava/lang/Object;");
            doPrivileged_mid4 = clazz.GetStaticMethod("doPrivileged","(Ljava/security/PrivilegedExceptionAction;Ljava/security/AccessControlContext;)Ljava/lang/Object;");
            getContext_mid5 = clazz.GetStaticMethod("getContext","()Ljava/security/AccessControlContext;");
            doPrivilegedWithCombiner_mid6 = clazz.GetStaticMethod("doPrivilegedWithCombiner","(Ljava/security/PrivilegedExceptionAction;)Ljava/lang/Object;");
            doPrivilegedWithCombiner_mid7 = clazz.GetStaticMethod("doPrivilegedWithCombiner","(Ljava/security/PrivilegedAction;)Ljava/lang/Object;");
        }
        protected AccessController(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public AccessController(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public static void checkPermission(Permission arg0)
        {
            // checkPermission returns void, so CallVoid is used and nothing is wrapped.
            checkPermission_mid0.CallVoid((AccessController)null,arg0);
        }
        
        public static java.lang.Object doPrivileged(PrivilegedAction arg0)
        {
            // The result is wrapped only as java.lang.Object, whatever type the action produced in
            // Java.
            java.lang.Object ret = new java.lang.Object(
                doPrivileged_mid1.CallObject((AccessController)null,arg0));
            return ret;
        }
        
        public static java.lang.Object doPrivileged(PrivilegedExceptionAction arg0)
        {
            java.lang.Object ret = new java.lang.Object(
                doPrivileged_mid2.CallObject((AccessController)null,arg0));
            return ret;
        }
        
        public static java.lang.Object doPrivileged(PrivilegedAction arg0, AccessControlContext arg1)
        {
            // The context argument follows the action, matching the order in the descriptor.
            java.lang.Object ret = new java.lang.Object(
                doPrivileged_mid3.CallObject((AccessController)null,arg0,arg1));
            return ret;
        }
        
        public static java.lang.Object doPrivileged(PrivilegedExceptionAction arg0, AccessControlContext arg1)
        {
            // Same as the PrivilegedAction form with a context, but bound to the
            // PrivilegedExceptionAction descriptor.
            java.lang.Object ret = new java.lang.Object(
                doPrivileged_mid4.CallObject((AccessController)null,arg0,arg1));
            return ret;
        }
        
        public static AccessControlContext getContext()
        {
            // Returns a new AccessControlContext wrapper, which can be passed back into the
            // two-argument doPrivileged overloads.
            AccessControlContext ret = new AccessControlContext(
                getContext_mid5.CallObject((AccessController)null));
            return ret;
        }
        
        public static java.lang.Object doPrivilegedWithCombiner(PrivilegedExceptionAction arg0)
        {
            // The combiner variants differ from plain doPrivileged only in which Java method they
            // call; argument and result handling is the same.
            java.lang.Object ret = new java.lang.Object(
                doPrivilegedWithCombiner_mid6.CallObject((AccessController)null,arg0));
            return ret;
        }
        
        public static java.lang.Object doPrivilegedWithCombiner(PrivilegedAction arg0)
        {
            java.lang.Object ret = new java.lang.Object(
                doPrivilegedWithCombiner_mid7.CallObject((AccessController)null,arg0));
            return ret;
        }        
    }
}
