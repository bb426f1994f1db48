/*
 * Exposes a Java AtomicReference to C# through JNI, so that reads, swaps and compare-and-set run
 * on the Java object itself. The static constructor looks up the class, two constructors and seven
 * methods once. Each instance method then calls its handle on the wrapped Java object. Values pass
 * in and out as java.lang.Object wrappers, and all atomicity comes from the Java side rather than
 * from this wrapper.
 */
using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from AtomicReference.class</summary>
namespace java.util.concurrent.atomic
{
    ///<summary>An object reference that may be updated atomically. See the java.util.concurrent.atomic package specification for description of the properties of atomic variables.</summary>
    public class AtomicReference : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod get_mid0;
        private static readonly JMethod getAndSet_mid1;
        private static readonly JMethod set_mid2;
        private static readonly JMethod lazySet_mid3;
        private static readonly JMethod compareAndSet_mid4;
        private static readonly JMethod weakCompareAndSet_mid5;
        private static readonly JMethod toString_mid6;

#pragma warning disable 612

        static AtomicReference()
        {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicReference");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;)V");
            ctor1 = clazz.GetConstructor("()V");
            get_mid0 = clazz.GetMethod("get", "()Ljava/lang/Object;");
            getAndSet_mid1 = clazz.GetMethod("getAndSet", "(Ljava/lang/Object;)Ljava/lang/Object;");
            set_mid2 = clazz.GetMethod("set", "(Ljava/lang/Object;)V");
            lazySet_mid3 = clazz.GetMethod("lazySet", "(Ljava/lang/Object;)V");
            compareAndSet_mid4 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;)Z");
            weakCompareAndSet_mid5 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;)Z");
            toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

#pragma warning restore 612

        [JavaTypeInfo("(Ljava/lang/Object;)V")]
        public AtomicReference(java.lang.Object arg0) : base(ctor0, arg0) {}

        [JavaTypeInfo("()V")]
        public AtomicReference() : base(ctor1) {}

        protected AtomicReference(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public AtomicReference(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }

        ///<summary>Gets the current value.</summary>
        [JavaTypeInfo("()Ljava/lang/Object;")]
        public java.lang.Object get()
        {
            JObject _ret = get_mid0.CallObject(this);
            // The result is always wrapped as a plain java.lang.Object, whatever the stored
            // object's Java class. A caller that needs a narrower wrapper must build one from it.
            return new java.lang.Object(_ret);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)Ljava/lang/Object;")]
        public java.lang.Object getAndSet(java.lang.Object arg0)
        {
            // Atomically stores the argument and returns the value it replaced, wrapped the same
            // way as in get.
            JObject _ret = getAndSet_mid1.CallObject(this, arg0);
            return new java.lang.Object(_ret);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)V")]
        public void set(java.lang.Object arg0)
        {
            set_mid2.CallVoid(this, arg0);
        }

        [JavaTypeInfo("(Ljava/lang/Object;)V")]
        public void lazySet(java.lang.Object arg0)
        {
            // Java's lazySet writes the value with weaker ordering than set, so other threads may
            // see the new value later.
            lazySet_mid3.CallVoid(this, arg0);
        }

        [JavaTypeInfo("(Ljava/lang/Object;Ljava/lang/Object;)Z")]
        public bool compareAndSet(java.lang.Object arg0, java.lang.Object arg1)
        {
            // Java compares the current value with the first argument by reference identity, not
            // by equals. Only on a match is the value replaced by the second argument, and the
            // result says whether that happened.
            return compareAndSet_mid4.CallBoolean(this, arg0, arg1);
        }

        [JavaTypeInfo("(Ljava/lang/Object;Ljava/lang/Object;)Z")]
        public bool weakCompareAndSet(java.lang.Object arg0, java.lang.Object arg1)
        {
            // Works like compareAndSet, but Java allows it to fail spuriously, so callers usually
            // retry it in a loop.
            return weakCompareAndSet_mid5.CallBoolean(this, arg0, arg1);
        }

        [JavaTypeInfo("()Ljava/lang/String;")]
        public override java.lang.String toString()
        {
            return new global::java.lang.String(toString_mid6.CallObject(this));
        }
    }
}
