/*
 * Wraps java/security/AccessControlContext for .NET. The static constructor resolves two Java
 * constructors and four instance methods by JNI descriptor. Each .NET member forwards to its
 * handle with this wrapper as the target, and object results come back wrapped in .NET wrapper
 * types.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    public sealed class AccessControlContext : java.lang.Object
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JConstructor ctor1;
        private readonly static JMethod checkPermission_mid0;
        private readonly static JMethod getDomainCombiner_mid1;
        private readonly static JMethod equals_mid2;
        private readonly static JMethod hashCode_mid3;
        static AccessControlContext()
        {
            clazz = JClass.ForName("java/security/AccessControlContext");
            ctor0 = clazz.GetConstructor("(Ljava/security/AccessControlContext;Ljava/security/DomainCombiner;)V");
            ctor1 = clazz.GetConstructor("([Ljava/security/ProtectionDomain;)V");
            checkPermission_mid0 = clazz.GetMethod("checkPermission","(Ljava/security/Permission;)V");
            getDomainCombiner_mid1 = clazz.GetMethod("getDomainCombiner","()Ljava/security/DomainCombiner;");
            equals_mid2 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
            hashCode_mid3 = clazz.GetMethod("hashCode","()I");
        }
        public AccessControlContext(AccessControlContext arg0, DomainCombiner arg1) : base(ctor0, arg0, arg1) {}
        
        /// <summary>
        /// The array is placed inside a new object[] on purpose. ProtectionDomain[] converts to
        /// object[] by array covariance, so passing it straight to the params parameter would
        /// spread its elements into separate arguments. For example, two domains would become two
        /// arguments instead of the one array the ([Ljava/security/ProtectionDomain;)V constructor
        /// expects.
        /// </summary>
        public AccessControlContext(ProtectionDomain[] arg0) : base(ctor1, new object[] { arg0 }) {}
        
        protected AccessControlContext(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public AccessControlContext(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public void checkPermission(Permission arg0)
        {
            checkPermission_mid0.CallVoid(this,arg0);
        }
        
        public DomainCombiner getDomainCombiner()
        {
            // The DomainCombiner is returned through the concrete DomainCombinerJNIImpl wrapper
            // around whatever object Java returns.
            DomainCombinerJNIImpl ret = new DomainCombinerJNIImpl(
                getDomainCombiner_mid1.CallObject(this));
            return ret;
        }
        
        public override bool equals(java.lang.Object arg0)
        {
            // Equality and hashing are decided by the Java methods, so these .NET overrides agree
            // with Java on which contexts are equal.
            bool ret = equals_mid2.CallBoolean(this,arg0);
            return ret;
        }
        
        public override int hashCode()
        {
            int ret = hashCode_mid3.CallInt(this);
            return ret;
        }
    }
}
