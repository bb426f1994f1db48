/*
 * Mirrors Java's abstract java.nio.DoubleBuffer as an abstract C# proxy. The static constructor
 * resolves the Java class and looks up one handle per Java overload. Overloads that share a name,
 * such as the four get methods, are told apart only by their JNI descriptors. compareTo, equals,
 * toString, hashCode, array, arrayOffset and hasArray call their handles on the wrapped Java
 * object, while a subclass must supply the abstract members. The handles are static readonly
 * fields assigned once, when the type is initialized, and every instance shares them.
 */
namespace java.nio
{

public abstract class DoubleBuffer : java.nio.Buffer, java.lang.Comparable
{
    private static readonly Caffeine.Jni.JClass clazz;

    static DoubleBuffer()
    {
        clazz = Caffeine.Jni.JClass.ForName("java/nio/DoubleBuffer");
        // ([DII) takes a double[] and two ints and returns a DoubleBuffer. ([D) below takes only
        // the array, while ()D and (I)D return a bare double.
        get_mid0 = clazz.GetMethod("get", "([DII)Ljava/nio/DoubleBuffer;");
        get_mid1 = clazz.GetMethod("get", "([D)Ljava/nio/DoubleBuffer;");
        get_mid2 = clazz.GetMethod("get", "()D");
        get_mid3 = clazz.GetMethod("get", "(I)D");
        put_mid4 = clazz.GetMethod("put", "([D)Ljava/nio/DoubleBuffer;");
        put_mid5 = clazz.GetMethod("put", "([DII)Ljava/nio/DoubleBuffer;");
        put_mid6 = clazz.GetMethod("put", "(ID)Ljava/nio/DoubleBuffer;");
        put_mid7 = clazz.GetMethod("put", "(Ljava/nio/DoubleBuffer;)Ljava/nio/DoubleBuffer;");
        put_mid8 = clazz.GetMethod("put", "(D)Ljava/nio/DoubleBuffer;");
        compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
        compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/nio/DoubleBuffer;)I");
        // wrap and allocate are Java static methods, so they are looked up with GetStaticMethod
        // rather than GetMethod.
        wrap_mid11 = clazz.GetStaticMethod("wrap", "([DII)Ljava/nio/DoubleBuffer;");
        wrap_mid12 = clazz.GetStaticMethod("wrap", "([D)Ljava/nio/DoubleBuffer;");
        allocate_mid13 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/DoubleBuffer;");
        duplicate_mid14 = clazz.GetMethod("duplicate", "()Ljava/nio/DoubleBuffer;");
        asReadOnlyBuffer_mid15 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/DoubleBuffer;");
        compact_mid16 = clazz.GetMethod("compact", "()Ljava/nio/DoubleBuffer;");
        order_mid17 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
        slice_mid18 = clazz.GetMethod("slice", "()Ljava/nio/DoubleBuffer;");
        equals_mid19 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        toString_mid20 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
        // Two array handles are resolved: the ()[D form, which returns double[], and the
        // ()Ljava/lang/Object; form. array() below calls only the second.
        array_mid22 = clazz.GetMethod("array", "()[D");
        array_mid23 = clazz.GetMethod("array", "()Ljava/lang/Object;");
        arrayOffset_mid24 = clazz.GetMethod("arrayOffset", "()I");
        hasArray_mid25 = clazz.GetMethod("hasArray", "()Z");
        isDirect_mid26 = clazz.GetMethod("isDirect", "()Z");
    }

    /// <summary>
    /// Lets a subclass create a new Java buffer through a chosen constructor handle and argument
    /// list.
    /// </summary>
    protected DoubleBuffer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    /// <summary>
    /// Wraps an existing Java DoubleBuffer reference.
    /// </summary>
    public DoubleBuffer(Caffeine.Jni.JObject other) : base(other)
    {
    }

    public static Caffeine.Jni.JClass JClass
    {
        get
        {
            return clazz;
        }
    }

        private static readonly Caffeine.Jni.JMethod get_mid0;

        public virtual java.nio.DoubleBuffer get(double[] arg0, int arg1, int arg2)
        {
            return this;
        }
        private static readonly Caffeine.Jni.JMethod get_mid1;

        public virtual java.nio.DoubleBuffer get(double[] arg0)
        {
            return this;
        }

        public java.nio.DoubleBuffer put(double[] arg0)
        {
            return this;
        }
        private static readonly Caffeine.Jni.JMethod get_mid2;

        public abstract double get();
        private static readonly Caffeine.Jni.JMethod get_mid3;

        public abstract double get(int arg0);
        private static readonly Caffeine.Jni.JMethod put_mid4;

        public virtual java.nio.DoubleBuffer put(double[] arg0, int arg1, int arg2)
        {
            return this;
        }
        private static readonly Caffeine.Jni.JMethod put_mid5;

        public virtual java.nio.DoubleBuffer put(java.nio.DoubleBuffer arg0)
        {
            return this;
        }
        private static readonly Caffeine.Jni.JMethod put_mid6;
        private static readonly Caffeine.Jni.JMethod put_mid7;

        public abstract java.nio.DoubleBuffer put(int arg0, double arg1);
        private static readonly Caffeine.Jni.JMethod put_mid8;

        public abstract java.nio.DoubleBuffer put(double arg0);
        private static readonly Caffeine.Jni.JMethod compareTo_mid9;

        /// <summary>
        /// This Comparable form accepts any Java object and leaves the comparison to the Java side.
        /// CallInt is used because the descriptor returns I.
        /// </summary>
        public virtual int compareTo(java.lang.Object arg0)
        {
            Caffeine.Jni.JMethod m = compareTo_mid9;
            int r;
            object[] a = new object[]{arg0};
            r = m.CallInt(this, a);
            return r;
        }
        private static readonly Caffeine.Jni.JMethod compareTo_mid10;

        /// <summary>
        /// C# overload resolution picks this overload only when the argument's static type is
        /// DoubleBuffer. A caller holding a plain java.lang.Object reaches the Comparable handle
        /// above instead.
        /// </summary>
        public virtual int compareTo(java.nio.DoubleBuffer arg0)
        {
            Caffeine.Jni.JMethod m = compareTo_mid10;
            int r;
            object[] a = new object[]{arg0};
            r = m.CallInt(this, a);
            return r;
        }
        private static readonly Caffeine.Jni.JMethod wrap_mid11;

        public static java.nio.DoubleBuffer wrap(double[] arg0, int arg1, int arg2)
        {
            return null;
        }
        private static readonly Caffeine.Jni.JMethod wrap_mid12;

        public static java.nio.DoubleBuffer wrap(double[] arg0)
        {
            return null;
        }
        private static readonly Caffeine.Jni.JMethod allocate_mid13;

        public static java.nio.DoubleBuffer allocate(int arg0)
        {
            return null;
        }
        private static readonly Caffeine.Jni.JMethod duplicate_mid14;

        public abstract java.nio.DoubleBuffer duplicate();
        private static readonly Caffeine.Jni.JMethod asReadOnlyBuffer_mid15;

        public abstract java.nio.DoubleBuffer asReadOnlyBuffer();
        private static readonly Caffeine.Jni.JMethod compact_mid16;

        public abstract java.nio.DoubleBuffer compact();
        private static readonly Caffeine.Jni.JMethod order_mid17;

        public abstract java.nio.ByteOrder order();
        private static readonly Caffeine.Jni.JMethod slice_mid18;

        public abstract java.nio.DoubleBuffer slice();

        public override bool equals(java.lang.Object arg0)
        {
            // equals_mid19 is declared just below this method. Field order does not matter here,
            // because the static constructor sets every handle before any instance method can run.
            Caffeine.Jni.JMethod m = equals_mid19;
            bool r;
            object[] a = new object[]{arg0};
            r = m.CallBoolean(this, a);
            return r;
        }
        private static readonly Caffeine.Jni.JMethod equals_mid19;

        public override java.lang.String toString()
        {
            java.lang.String r;
            r = new java.lang.String(toString_mid20.CallObject(this, new object[]{}));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod toString_mid20;

        public override int hashCode()
        {
            int r;
            r = hashCode_mid21.CallInt(this, new object[]{});
            return r;
        }
        private static readonly Caffeine.Jni.JMethod hashCode_mid21;
        private static readonly Caffeine.Jni.JMethod array_mid22;

        public override java.lang.Object array()
        {
            java.lang.Object r;
            // The result is wrapped as a general java.lang.Object, because this handle is the
            // Object-returning array descriptor, not the double[] one.
            r = new java.lang.Object(array_mid23.CallObject(this, new object[]{}));
            return r;
        }
        private static readonly Caffeine.Jni.JMethod array_mid23;

        /// <summary>
        /// Because of sealed override, subclasses cannot replace arrayOffset or hasArray, so both
        /// always go to the Java object.
        /// </summary>
        public sealed override int arrayOffset()
        {
            int r;
            r = arrayOffset_mid24.CallInt(this, new object[]{});
            return r;
        }
        private static readonly Caffeine.Jni.JMethod arrayOffset_mid24;

        public sealed override bool hasArray()
        {
            bool r;
            r = hasArray_mid25.CallBoolean(this, new object[]{});
            return r;
        }
        private static readonly Caffeine.Jni.JMethod hasArray_mid25;

        /// <summary>
        /// isDirect stays abstract even though its handle is resolved above, so a subclass must
        /// supply it.
        /// </summary>
        public abstract override bool isDirect();
        private static readonly Caffeine.Jni.JMethod isDirect_mid26;
}

}
