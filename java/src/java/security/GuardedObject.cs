/*
 * Wraps java.security.GuardedObject for C#. The static constructor resolves one constructor and
 * the getObject handle. Building an instance creates the Java object from a value and a Guard.
 * getObject returns the guarded value through Java, where the guard is checked first.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    public class GuardedObject : java.lang.Object, java.io.Serializable
    {
        /// <summary>
        /// The Java constructor stores the object together with its guard; the guard may be null,
        /// in which case no check is made.
        /// </summary>
        public GuardedObject (java.lang.Object arg0, java.security.Guard arg1)
            : base(ctor0, new object[] { arg0, arg1 })
        {
        }
        protected GuardedObject (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public GuardedObject (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        private static readonly JConstructor ctor0;

        

        private static readonly JMethod getObject_mid0;

        
        /// <summary>
        /// Java calls the guard's checkGuard before returning the object, so a denied check is
        /// raised as a Java exception. The result is wrapped as a plain java.lang.Object proxy.
        /// </summary>
        public virtual java.lang.Object getObject ()
        {
            var ret = new java.lang.Object (getObject_mid0.CallObject(this));
            return ret;
        }

        static GuardedObject()
        {
            clazz = JClass.ForName("java/security/GuardedObject");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Ljava/security/Guard;)V");
            getObject_mid0 = clazz.GetMethod("getObject", "()Ljava/lang/Object;");
        }

        
    }
}
