/*
 * Wraps a Java thread-local variable: the static constructor caches handles for its no-argument
 * constructor and for remove, get and set, and each wrapper calls the matching Java method on this
 * instance.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang
{
    public class ThreadLocal : Object
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod remove_mid0;
        private static readonly JMethod get_mid1;
        private static readonly JMethod set_mid2;
        static ThreadLocal()
        {
            clazz = JClass.ForName("java/lang/ThreadLocal");
            ctor0 = clazz.GetConstructor("()V");
            remove_mid0 = clazz.GetMethod("remove", "()V");
            get_mid1 = clazz.GetMethod("get", "()Ljava/lang/Object;");
            set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;)V");
        }
        public ThreadLocal() : base(ctor0)
        {
        }
        protected ThreadLocal(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ThreadLocal(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
        public virtual void remove()
        {
            JMethod mid = remove_mid0; /* cached */
            mid.CallVoid(this);
        }

        /// <summary>
        /// The value is wrapped as a plain Object whatever its Java class, so callers who need a
        /// typed wrapper must build one from it.
        /// </summary>
        public virtual Object get()
        {
            Object result = new Object(get_mid1.CallObject(this));
            return result;
        }

        /// <summary>
        /// The stored value belongs to the thread making the call, so get on another thread does
        /// not see it.
        /// </summary>
        public virtual void set(Object arg0)
        {
            JMethod mid = set_mid2; /* cached */
            mid.CallVoid(this, arg0);
        }
    }
}
