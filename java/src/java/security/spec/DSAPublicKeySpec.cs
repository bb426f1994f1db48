/*
 * Wraps a Java DSAPublicKeySpec that is built from four BigIntegers and read back through four
 * getters. The handles are resolved once in static fields. Every getter crosses into the JVM on
 * each call rather than caching a value.
 */
namespace java.security.spec
{
    using Caffeine.Jni;

    public class DSAPublicKeySpec : global::java.lang.Object, KeySpec
    {
        /// <summary>
        /// Must stay first, since the constructor and method handles below are initialized from it
        /// in declaration order.
        /// </summary>
        static readonly JClass clazz = JClass.ForName("java/security/spec/DSAPublicKeySpec");
        /// <summary>
        /// Four BigInteger arguments; the order must match the descriptor, and the getters below
        /// report the same four values.
        /// </summary>
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;Ljava/math/BigInteger;)V");
        static readonly JMethod getY_mid0 = clazz.GetMethod("getY", "()Ljava/math/BigInteger;");
        static readonly JMethod getG_mid1 = clazz.GetMethod("getG", "()Ljava/math/BigInteger;");
        static readonly JMethod getP_mid2 = clazz.GetMethod("getP", "()Ljava/math/BigInteger;");
        static readonly JMethod getQ_mid3 = clazz.GetMethod("getQ", "()Ljava/math/BigInteger;");

        /// <summary>
        /// In the Java class these positions are y, p, q and g, so arg3 is what getG returns,
        /// although the getters are declared in the order Y, G, P, Q.
        /// </summary>
        public DSAPublicKeySpec(global::java.math.BigInteger arg0, global::java.math.BigInteger arg1, global::java.math.BigInteger arg2, global::java.math.BigInteger arg3) : base(ctor0, arg0, arg1, arg2, arg3)
        {
        }
        protected DSAPublicKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Adopts an existing Java spec reference instead of constructing a new one.
        /// </summary>
        public DSAPublicKeySpec(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Hides the base JClass property so it reports the DSAPublicKeySpec class handle.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Each getter wraps the returned Java reference in a new BigInteger, so repeated calls
        /// give distinct wrappers for one Java value.
        /// </summary>
        public virtual global::java.math.BigInteger getY()
        {
            global::java.math.BigInteger jresult = new global::java.math.BigInteger(getY_mid0.CallObject(this));
            return jresult;
        }
        public virtual global::java.math.BigInteger getG()
        {
            global::java.math.BigInteger jresult = new global::java.math.BigInteger(getG_mid1.CallObject(this));
            return jresult;
        }
        public virtual global::java.math.BigInteger getP()
        {
            global::java.math.BigInteger jresult = new global::java.math.BigInteger(getP_mid2.CallObject(this));
            return jresult;
        }
        public virtual global::java.math.BigInteger getQ()
        {
            global::java.math.BigInteger jresult = new global::java.math.BigInteger(getQ_mid3.CallObject(this));
            return jresult;
        }
    }
}
