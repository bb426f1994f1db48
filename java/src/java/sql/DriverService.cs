/*
 * Binds java/sql/DriverService, a java.security.PrivilegedAction with a no-argument constructor
 * and a run method. The static constructor resolves both. run calls the Java method on this object
 * and wraps whatever it returns in a plain java.lang.Object wrapper, so callers get no more
 * specific type.
 */
using System;
using Caffeine.Jni;
namespace java.sql
{

    // ==================================================================
    // DriverService
    // ==================================================================
    internal partial class DriverService : java.lang.Object, java.security.PrivilegedAction
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod run_mid0;

        static DriverService()
        {
            clazz = JClass.ForName("java/sql/DriverService");
            ctor0 = clazz.GetConstructor("()V");
            // "()Ljava/lang/Object;" describes a method that takes no arguments and returns an
            // Object reference.
            run_mid0 = clazz.GetMethod("run", "()Ljava/lang/Object;");
        }

        public DriverService() : base(ctor0)
        {
        }

        protected DriverService(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public DriverService(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual java.lang.Object run()
        {
            java.lang.Object result = new java.lang.Object(run_mid0.CallObject(this));
            return result;
        }

    }
}
