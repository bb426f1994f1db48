/*
 * Wraps Java's AtomicReferenceArray, a fixed-length array of object references whose slots are
 * read and updated atomically on the Java side. Every slot operation sends the index and any
 * references through a handle resolved in the static constructor. Each reference result is
 * re-wrapped in a new C# object, so two reads of one slot give two wrappers. Valid indexes run
 * from 0 to length() - 1, and Java rejects any index outside that range.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using Caffeine.JniInternal;
using Caffeine.Mono.Internal;
using NativeArgs = Caffeine.JniInternal.NativeInvocationArguments;

namespace java.util.concurrent.atomic {
    public class AtomicReferenceArray : global::java.lang.Object, global::java.io.Serializable {
        private static readonly global::Caffeine.Jni.JClass clazz;

        /// <summary>
        /// The handle fields declared further down have no initializers. This constructor assigns
        /// them before any member can run, whatever the declaration order.
        /// </summary>
        static AtomicReferenceArray() {
            clazz = JClass.ForName("java/util/concurrent/atomic/AtomicReferenceArray");

            ctor0 = clazz.GetConstructor(@"(I)V");
            ctor1 = clazz.GetConstructor(@"([Ljava/lang/Object;)V");
            get_mid0 = clazz.GetMethod(@"get", @"(I)Ljava/lang/Object;");
            getAndSet_mid1 = clazz.GetMethod(@"getAndSet", @"(ILjava/lang/Object;)Ljava/lang/Object;");
            length_mid2 = clazz.GetMethod(@"length", @"()I");
            set_mid3 = clazz.GetMethod(@"set", @"(ILjava/lang/Object;)V");
            lazySet_mid4 = clazz.GetMethod(@"lazySet", @"(ILjava/lang/Object;)V");
            compareAndSet_mid5 = clazz.GetMethod(@"compareAndSet", @"(ILjava/lang/Object;Ljava/lang/Object;)Z");
            weakCompareAndSet_mid6 = clazz.GetMethod(@"weakCompareAndSet", @"(ILjava/lang/Object;Ljava/lang/Object;)Z");
            toString_mid7 = clazz.GetMethod(@"toString", @"()Ljava/lang/String;");

        }

        public static JClass JClass => clazz;

        public int @length()
            => length_mid2.CallInt(this);

        public void @set(int arg0, global::java.lang.Object arg1)
            => set_mid3.CallVoid(this, arg0, arg1);

        public void lazySet(int arg0, global::java.lang.Object arg1)
            => lazySet_mid4.CallVoid(this, arg0, arg1);

        /// <summary>
        /// The Java side compares slot arg0 with arg1 by reference identity, and stores arg2 only
        /// on a match.
        /// </summary>
        public bool compareAndSet(int arg0, global::java.lang.Object arg1, global::java.lang.Object arg2)
            => compareAndSet_mid5.CallBoolean(this, arg0, arg1, arg2);

        public bool weakCompareAndSet(int arg0, global::java.lang.Object arg1, global::java.lang.Object arg2)
            => weakCompareAndSet_mid6.CallBoolean(this, arg0, arg1, arg2);

        protected AtomicReferenceArray(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public AtomicReferenceArray(JObject other) : base(other) {}
        /// <summary>
        /// Creates arg0 slots, all initially null. The int is boxed so that it passes as one
        /// argument.
        /// </summary>
        public AtomicReferenceArray(int arg0) : base(ctor0, (object)arg0) {}
        /// <summary>
        /// Copies the elements into a new Java array through the ([Ljava/lang/Object;)V
        /// constructor. The cast to object passes the array as one argument instead of spreading it as params.
        /// </summary>
        public AtomicReferenceArray(global::java.lang.Object[] arg0) : base(ctor1, (object)arg0) {}
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        private static readonly JMethod get_mid0;
        public global::java.lang.Object @get(int arg0)
            => new global::java.lang.Object(get_mid0.CallObject(this, arg0));

        private static readonly JMethod getAndSet_mid1;
        /// <summary>
        /// Stores arg1 in slot arg0 and returns the previous element, wrapped as a plain Object
        /// whatever its Java class.
        /// </summary>
        public global::java.lang.Object getAndSet(int arg0, global::java.lang.Object arg1)
            => new global::java.lang.Object(getAndSet_mid1.CallObject(this, arg0, arg1));

        private static readonly JMethod length_mid2;
        private static readonly JMethod set_mid3;

        private static readonly JMethod lazySet_mid4;
        private static readonly JMethod compareAndSet_mid5;
        private static readonly JMethod weakCompareAndSet_mid6;
        private static readonly JMethod toString_mid7;
        public override global::java.lang.String toString()
            => new global::java.lang.String(toString_mid7.CallObject(this));
    }
}
