/*
 * Wraps any Java object that implements the DSAParams interface, which holds the DSA prime P,
 * subprime Q and base G. The static constructor resolves the interface itself and its three getter
 * handles. Each getter calls its handle on the wrapped object and wraps the returned number in a
 * java.math.BigInteger proxy.
 */
using System;
using Caffeine.Jni;

namespace java.security.interfaces
{
    /// <summary>
    /// Interface to a DSA-specific key parameters. The parameters consists of a
    /// triplet of large integers, a prime modulus P, and sub-prime divisor Q, and
    /// base G.
    /// </summary>
    public sealed class DSAParamsJNIImpl : java.lang.Object, DSAParams
    {
        public DSAParamsJNIImpl (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        /// <summary>
        /// The new modifier hides the JClass property inherited from java.lang.Object, so this one
        /// returns the DSAParams interface class.
        /// </summary>
        public static new JClass JClass
        {
            get { return clazz; }
        }

        

        

        private static readonly JMethod getG_mid0, getP_mid1, getQ_mid2;

        
        /// <summary>
        /// Returns the base G.
        /// </summary>
        public new java.math.BigInteger getG ()
        {
            var ret = new java.math.BigInteger (getG_mid0.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Returns the prime modulus P.
        /// </summary>
        public new java.math.BigInteger getP ()
        {
            var ret = new java.math.BigInteger (getP_mid1.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Returns the subprime divisor Q.
        /// </summary>
        public new java.math.BigInteger getQ ()
        {
            var ret = new java.math.BigInteger (getQ_mid2.CallObject(this));
            return ret;
        }

        static DSAParamsJNIImpl()
        {
            // Resolves the interface rather than a concrete class, so the handles found on it work
            // for any object that implements DSAParams.
            clazz = JClass.ForName("java/security/interfaces/DSAParams");
            getG_mid0 = clazz.GetMethod("getG", "()Ljava/math/BigInteger;");
            getP_mid1 = clazz.GetMethod("getP", "()Ljava/math/BigInteger;");
            getQ_mid2 = clazz.GetMethod("getQ", "()Ljava/math/BigInteger;");
        }

        
    }
}
