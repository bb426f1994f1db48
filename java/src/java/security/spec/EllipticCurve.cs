/*
 * Mirrors java/security/spec/EllipticCurve. A curve is built in Java from a field and the
 * coefficients a and b, optionally with a seed byte array, and is read back through forwarding
 * getters. The static constructor resolves handles for the class, both constructors and six
 * methods once. The field comes back as an ECFieldJNIImpl and the seed as a C# byte array. equals
 * and hashCode defer to Java, so equality follows the Java object's rules.
 */
using Caffeine.Jni;

namespace java.security.spec {

    
    public class EllipticCurve : java.lang.Object {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JConstructor ctor1;
        
        
        private static readonly JMethod getField_mid0;
        
        
        private static readonly JMethod getSeed_mid1;
        
        
        private static readonly JMethod getA_mid2;
        
        
        private static readonly JMethod getB_mid3;
        
        
        private static readonly JMethod equals_mid4;
        
        
        private static readonly JMethod hashCode_mid5;
        
        
        static EllipticCurve() {
            clazz = JClass.ForName("java/security/spec/EllipticCurve");
            // ctor0 takes the extra "[B" seed argument, and ctor1 has the same signature without
            // it.
            ctor0 = clazz.GetConstructor("(Ljava/security/spec/ECField;Ljava/math/BigInteger;Ljava/math/BigInteger;[B)V");
            ctor1 = clazz.GetConstructor("(Ljava/security/spec/ECField;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
            getField_mid0 = clazz.GetMethod("getField", "()Ljava/security/spec/ECField;");
            getSeed_mid1 = clazz.GetMethod("getSeed", "()[B");
            getA_mid2 = clazz.GetMethod("getA", "()Ljava/math/BigInteger;");
            getB_mid3 = clazz.GetMethod("getB", "()Ljava/math/BigInteger;");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// The byte array is passed as the fourth argument to the Java constructor that takes a
        /// seed.
        /// </summary>
        public EllipticCurve(ECField arg0, java.math.BigInteger arg1, java.math.BigInteger arg2, byte[] arg3) : 
                base(ctor0, arg0, arg1, arg2, arg3) {
        }
        
        public EllipticCurve(ECField arg0, java.math.BigInteger arg1, java.math.BigInteger arg2) : 
                base(ctor1, arg0, arg1, arg2) {
        }
        
        protected EllipticCurve(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public EllipticCurve(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual ECField getField() {
            // ECField is an interface, so the result is wrapped in the concrete ECFieldJNIImpl
            // class.
            return new ECFieldJNIImpl(getField_mid0.CallObject(this));
        }
        
        public virtual byte[] getSeed() {
            // Reads the Java byte array returned by getSeed through JByteArray and casts its
            // Elements to byte[].
            unchecked {
                JByteArray jByteArray = new JByteArray(getSeed_mid1.CallObject(this));
                return ((byte[])(jByteArray.Elements));
            }
        }
        
        public virtual java.math.BigInteger getA() {
            return new java.math.BigInteger(getA_mid2.CallObject(this));
        }
        
        public virtual java.math.BigInteger getB() {
            return new java.math.BigInteger(getB_mid3.CallObject(this));
        }
        
        public override bool equals(java.lang.Object arg0) {
            // The Java equals on the wrapped curves decides equality, not a comparison of C#
            // references.
            return equals_mid4.CallBoolean(this, arg0);
        }
        
        public override int hashCode() {
            return hashCode_mid5.CallInt(this);
        }
    }
}
