/*
 * Binds an abstract C# class to Java's java.nio.IntBuffer. The static constructor resolves the
 * class and its method handles once, using JNI descriptors to tell overloads apart. The forwarding
 * members pass this as the receiver, with any argument packed into an object array. Primitive
 * results come back unchanged, while object results are wrapped in new proxy objects. Element
 * access and the view-producing methods stay abstract for subclasses to supply.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio {
    public abstract class IntBuffer: Buffer, java.lang.Comparable {
        private static readonly JClass clazz;
        private static readonly JMethod get_mid0;
        private static readonly JMethod get_mid1;
        private static readonly JMethod get_mid2;
        private static readonly JMethod get_mid3;
        private static readonly JMethod put_mid4;
        private static readonly JMethod put_mid5;
        private static readonly JMethod put_mid6;
        private static readonly JMethod put_mid7;
        private static readonly JMethod put_mid8;
        /// <summary>
        /// compareTo is resolved twice. The Object descriptor matches the erased form of
        /// Comparable.compareTo and the IntBuffer descriptor matches the typed overload, and each
        /// C# overload below uses one of them.
        /// </summary>
        private static readonly JMethod compareTo_mid9;
        private static readonly JMethod compareTo_mid10;
        private static readonly JMethod wrap_mid11;
        private static readonly JMethod wrap_mid12;
        private static readonly JMethod allocate_mid13;
        private static readonly JMethod duplicate_mid14;
        private static readonly JMethod asReadOnlyBuffer_mid15;
        private static readonly JMethod compact_mid16;
        private static readonly JMethod order_mid17;
        private static readonly JMethod slice_mid18;
        private static readonly JMethod equals_mid19;
        private static readonly JMethod toString_mid20;
        private static readonly JMethod hashCode_mid21;
        /// <summary>
        /// Java has both an int[] form and an Object-returning form of array(); array() below calls
        /// the Object-returning one.
        /// </summary>
        private static readonly JMethod array_mid22;
        private static readonly JMethod array_mid23;
        private static readonly JMethod arrayOffset_mid24;
        private static readonly JMethod hasArray_mid25;
        private static readonly JMethod isDirect_mid26;
        static IntBuffer() {
            clazz = JClass.ForName("java/nio/IntBuffer");
            get_mid0 = clazz.GetMethod("get", "([III)Ljava/nio/IntBuffer;");
            get_mid1 = clazz.GetMethod("get", "([I)Ljava/nio/IntBuffer;");
            get_mid2 = clazz.GetMethod("get", "()I");
            get_mid3 = clazz.GetMethod("get", "(I)I");
            put_mid4 = clazz.GetMethod("put", "([I)Ljava/nio/IntBuffer;");
            put_mid5 = clazz.GetMethod("put", "([III)Ljava/nio/IntBuffer;");
            put_mid6 = clazz.GetMethod("put", "(II)Ljava/nio/IntBuffer;");
            put_mid7 = clazz.GetMethod("put", "(Ljava/nio/IntBuffer;)Ljava/nio/IntBuffer;");
            put_mid8 = clazz.GetMethod("put", "(I)Ljava/nio/IntBuffer;");
            compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/nio/IntBuffer;)I");
            wrap_mid11 = clazz.GetStaticMethod("wrap", "([III)Ljava/nio/IntBuffer;");
            wrap_mid12 = clazz.GetStaticMethod("wrap", "([I)Ljava/nio/IntBuffer;");
            allocate_mid13 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/IntBuffer;");
            duplicate_mid14 = clazz.GetMethod("duplicate", "()Ljava/nio/IntBuffer;");
            asReadOnlyBuffer_mid15 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/IntBuffer;");
            compact_mid16 = clazz.GetMethod("compact", "()Ljava/nio/IntBuffer;");
            order_mid17 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
            slice_mid18 = clazz.GetMethod("slice", "()Ljava/nio/IntBuffer;");
            equals_mid19 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid20 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
            array_mid22 = clazz.GetMethod("array", "()[I");
            array_mid23 = clazz.GetMethod("array", "()Ljava/lang/Object;");
            arrayOffset_mid24 = clazz.GetMethod("arrayOffset", "()I");
            hasArray_mid25 = clazz.GetMethod("hasArray", "()Z");
            isDirect_mid26 = clazz.GetMethod("isDirect", "()Z");
        }
        /// <summary>
        /// Lets a subclass create a new Java object through its own constructor handle, whereas the
        /// public JObject constructor wraps an object that already exists on the Java side.
        /// </summary>
        protected IntBuffer(JConstructor ctr, params object[] args): base(ctr, args) {}
        public IntBuffer(JObject other): base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Single-element reads and writes take their result from the subclass's implementation.
        /// </summary>
        public abstract int @get();
        public abstract int @get(int arg0);
        public virtual IntBuffer @get(int[] arg0, int arg1, int arg2) {
            return this;
        }
        public virtual IntBuffer @get(int[] arg0) {
            return this;
        }
        public IntBuffer put(int[] arg0) {
            return this;
        }
        public virtual IntBuffer put(int[] arg0, int arg1, int arg2) {
            return this;
        }
        public abstract IntBuffer put(int arg0, int arg1);
        public abstract IntBuffer put(int arg0);
        public virtual IntBuffer put(IntBuffer arg0) {
            return this;
        }
        /// <summary>
        /// Packs the argument into a one-element array and calls the Object-descriptor compareTo on
        /// the wrapped Java buffer. Java's int result is returned unchanged, and its sign gives the
        /// order.
        /// </summary>
        public virtual int compareTo(java.lang.Object arg0) {
            JMethod c = compareTo_mid9;
            JObject d = (JObject) this;
            int a;
            var b = new object[1];
            b[0] = arg0;
            a = c.CallInt(d, b);
            return a;
        }
        /// <summary>
        /// Follows the same call path as the Object overload but is bound to the (IntBuffer)
        /// descriptor, so the typed Java method runs.
        /// </summary>
        public virtual int compareTo(IntBuffer arg0) {
            JMethod c = compareTo_mid10;
            JObject d = (JObject) this;
            int a;
            var b = new object[1];
            b[0] = arg0;
            a = c.CallInt(d, b);
            return a;
        }
        public static IntBuffer wrap(int[] arg0, int arg1, int arg2) {
            return null;
        }
        public static IntBuffer wrap(int[] arg0) {
            return null;
        }
        public static IntBuffer allocate(int arg0) {
            return null;
        }
        public abstract IntBuffer duplicate();
        public abstract IntBuffer asReadOnlyBuffer();
        public abstract IntBuffer compact();
        public abstract ByteOrder order();
        public abstract IntBuffer slice();
        /// <summary>
        /// Equality is decided on the Java side: the argument goes to Java's equals and the boolean
        /// comes back as is. Two separate C# wrappers around one Java buffer can therefore compare
        /// equal.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            JMethod c = equals_mid19;
            JObject d = (JObject) this;
            bool a;
            var b = new object[1];
            b[0] = arg0;
            a = c.CallBoolean(d, b);
            return a;
        }
        /// <summary>
        /// Each call returns a new java.lang.String wrapper around the reference Java returns.
        /// </summary>
        public override java.lang.String toString() {
            var a = new java.lang.String(toString_mid20.CallObject(this));
            return a;
        }
        /// <summary>
        /// The hash code comes from Java, so it stays consistent with the Java-side equals above.
        /// </summary>
        public override int hashCode() {
            var a = hashCode_mid21.CallInt(this);
            return a;
        }
        /// <summary>
        /// Uses the Object-returning handle, so the backing array comes back wrapped as a plain
        /// java.lang.Object, not as a C# int[].
        /// </summary>
        public override java.lang.Object array() {
            var a = new java.lang.Object(array_mid23.CallObject(this));
            return a;
        }
        /// <summary>
        /// Sealed, so subclasses cannot replace this Java call.
        /// </summary>
        public sealed override int arrayOffset() {
            var a = arrayOffset_mid24.CallInt(this);
            return a;
        }
        public sealed override bool hasArray() {
            var a = hasArray_mid25.CallBoolean(this);
            return a;
        }
        public abstract override bool isDirect();
    }
}
