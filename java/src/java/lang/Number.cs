/*
 * Wraps Java's java.lang.Number for .NET through JNI. A static constructor looks up the Java
 * class, its no-argument constructor and six value methods once, and instances forward calls to
 * the Java object they hold. Only byteValue and shortValue call Java directly. The four wider
 * conversions are abstract, so each C# subclass must supply them.
 */
using Caffeine.Jni;

namespace java.lang
{
    public abstract class Number : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod byteValue_mid0;
        private static readonly JMethod shortValue_mid1;
        private static readonly JMethod intValue_mid2;
        private static readonly JMethod longValue_mid3;
        private static readonly JMethod floatValue_mid4;
        private static readonly JMethod doubleValue_mid5;

        /// <summary>
        /// Runs once, before first use of the type, so every instance and call shares these handles
        /// instead of looking them up per call.
        /// </summary>
        static Number()
        {
            clazz = JClass.ForName("java/lang/Number");
            ctor0 = clazz.GetConstructor("()V");
            byteValue_mid0 = clazz.GetMethod("byteValue", "()B");
            shortValue_mid1 = clazz.GetMethod("shortValue", "()S");
            intValue_mid2 = clazz.GetMethod("intValue", "()I");
            longValue_mid3 = clazz.GetMethod("longValue", "()J");
            floatValue_mid4 = clazz.GetMethod("floatValue", "()F");
            doubleValue_mid5 = clazz.GetMethod("doubleValue", "()D");
        }

        public Number() : base(ctor0) { }

        protected Number(JConstructor ctr, params object[] args) : base(ctr, args) { }
        
        public Number(JObject other) : base(other) { }
        
        public static JClass JClass { get => clazz;}
        
        /// <summary>
        /// The descriptor ()B returns a Java byte, which is signed, hence sbyte. The JNI call
        /// dispatches virtually, so a Java subclass's override runs.
        /// </summary>
        public virtual sbyte byteValue() => byteValue_mid0.CallByte(this);
        public virtual short shortValue() => shortValue_mid1.CallShort(this);
        public abstract int intValue();
        public abstract long longValue();
        public abstract float floatValue();
        public abstract double doubleValue();
    }
}
