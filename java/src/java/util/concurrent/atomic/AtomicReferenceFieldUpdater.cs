/*
 * Binds Java's reflective updater, which performs atomic operations on a named reference field of
 * other objects. The abstract C# base mirrors the abstract Java class, and newUpdater is the entry
 * point. It calls the static Java factory with the holder class, the field's type and the field
 * name. It then wraps the result in the sealed JNIImpl subclass, so the abstract members get
 * concrete bodies. Those bodies call Java instance methods through handles that the subclass
 * resolves itself. getAndSet runs through the base class's handle instead.
 */
using System;
using java.lang;
using Caffeine;
using Caffeine.Jni;
using Caffeine.JniInternal;
using Caffeine.Mono.Internal;
using NativeArgs = Caffeine.JniInternal.NativeInvocationArguments;

namespace java.util.concurrent.atomic {
    public abstract class AtomicReferenceFieldUpdater : global::java.lang.Object {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        public static JClass JClass => clazz;
        
        protected AtomicReferenceFieldUpdater(JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public AtomicReferenceFieldUpdater(JObject other) : base(other) {}

        /// <summary>
        /// Resolves the class and its handles once. newUpdater is looked up as a static method
        /// because the Java factory is static, and the others are looked up as instance methods.
        /// </summary>
        static AtomicReferenceFieldUpdater() {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicReferenceFieldUpdater");

            get_mid0 = clazz.GetMethod(@"get", @"(Ljava/lang/Object;)Ljava/lang/Object;");
            getAndSet_mid1 = clazz.GetMethod(@"getAndSet", @"(Ljava/lang/Object;Ljava/lang/Object;)Ljava/lang/Object;");
            set_mid2 = clazz.GetMethod(@"set", @"(Ljava/lang/Object;Ljava/lang/Object;)V");
            newUpdater_mid3 = clazz.GetStaticMethod(@"newUpdater", @"(Ljava/lang/Class;Ljava/lang/Class;Ljava/lang/String;)Ljava/util/concurrent/atomic/AtomicReferenceFieldUpdater;");
            lazySet_mid4 = clazz.GetMethod(@"lazySet", @"(Ljava/lang/Object;Ljava/lang/Object;)V");
            compareAndSet_mid5 = clazz.GetMethod(@"compareAndSet", @"(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
            weakCompareAndSet_mid6 = clazz.GetMethod(@"weakCompareAndSet", @"(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
        }
        
        private static readonly JMethod get_mid0;
        public abstract global::java.lang.Object get(global::java.lang.Object arg0);

        private static readonly JMethod getAndSet_mid1;
        /// <summary>
        /// Not abstract: passes this, the wrapped Java updater, to Java getAndSet and returns the
        /// field's previous value wrapped as Object.
        /// </summary>
        public virtual global::java.lang.Object getAndSet(global::java.lang.Object arg0, global::java.lang.Object arg1)
            => new global::java.lang.Object(getAndSet_mid1.CallObject(this, arg0, arg1));

        private static readonly JMethod set_mid2;
        public abstract void set(global::java.lang.Object arg0, global::java.lang.Object arg1);

        private static readonly JMethod newUpdater_mid3;
        /// <summary>
        /// The Java factory checks that arg2 names a field of class arg0 whose type is arg1, and
        /// rejects it otherwise. The reference it returns is wrapped in the JNIImpl subclass,
        /// because the abstract base cannot be instantiated.
        /// </summary>
        public static global::java.util.concurrent.atomic.AtomicReferenceFieldUpdater newUpdater(global::java.lang.Class arg0, global::java.lang.Class arg1, global::java.lang.String arg2)
            => new java.util.concurrent.atomic.AtomicReferenceFieldUpdaterJNIImpl(newUpdater_mid3.CallObject(null, arg0, arg1, arg2));

        private static readonly JMethod lazySet_mid4;
        public abstract void lazySet(global::java.lang.Object arg0, global::java.lang.Object arg1);

        private static readonly JMethod compareAndSet_mid5;
        public abstract bool compareAndSet(global::java.lang.Object arg0, global::java.lang.Object arg1, global::java.lang.Object arg2);

        private static readonly JMethod weakCompareAndSet_mid6;
        public abstract bool weakCompareAndSet(global::java.lang.Object arg0, global::java.lang.Object arg1, global::java.lang.Object arg2);
        

        
    }
    /// <summary>
    /// A concrete wrapper for the Java object returned by newUpdater, pairing each abstract member
    /// with its Java method.
    /// </summary>
    public sealed class AtomicReferenceFieldUpdaterJNIImpl : AtomicReferenceFieldUpdater {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        public AtomicReferenceFieldUpdaterJNIImpl(JObject other) : base(other) {}

        static AtomicReferenceFieldUpdaterJNIImpl() {
            // Resolves methods on the same abstract Java class as the base. These handle fields
            // are separate from the base class's private fields of the same names.
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicReferenceFieldUpdater");

            get_mid0 = clazz.GetMethod(@"get", @"(Ljava/lang/Object;)Ljava/lang/Object;");
            set_mid2 = clazz.GetMethod(@"set", @"(Ljava/lang/Object;Ljava/lang/Object;)V");
            lazySet_mid4 = clazz.GetMethod(@"lazySet", @"(Ljava/lang/Object;Ljava/lang/Object;)V");
            compareAndSet_mid5 = clazz.GetMethod(@"compareAndSet", @"(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
            weakCompareAndSet_mid6 = clazz.GetMethod(@"weakCompareAndSet", @"(Ljava/lang/Object;Ljava/lang/Object;Ljava/lang/Object;)Z");
        }
        
        private static readonly JMethod get_mid0;
        public override global::java.lang.Object get(global::java.lang.Object arg0)
            => new global::java.lang.Object(get_mid0.CallObject(this, arg0));

        private static readonly JMethod set_mid2;
        public override void set(global::java.lang.Object arg0, global::java.lang.Object arg1)
            => set_mid2.CallVoid(this, arg0, arg1);

        private static readonly JMethod lazySet_mid4;
        public override void lazySet(global::java.lang.Object arg0, global::java.lang.Object arg1)
            => lazySet_mid4.CallVoid(this, arg0, arg1);

        private static readonly JMethod compareAndSet_mid5;
        /// <summary>
        /// arg0 is the object that holds the field. arg2 is written only when the field's current
        /// reference is identical to arg1, and the result tells whether the write happened.
        /// </summary>
        public override bool compareAndSet(global::java.lang.Object arg0, global::java.lang.Object arg1, global::java.lang.Object arg2)
            => compareAndSet_mid5.CallBoolean(this, arg0, arg1, arg2);

        private static readonly JMethod weakCompareAndSet_mid6;
        public override bool weakCompareAndSet(global::java.lang.Object arg0, global::java.lang.Object arg1, global::java.lang.Object arg2)
            => weakCompareAndSet_mid6.CallBoolean(this, arg0, arg1, arg2);
    }
}
