/*
 * Exposes Java's SecureRandom to .NET by holding a reference to a Java object and forwarding each
 * call through JNI. The static constructor resolves the class and every constructor and method ID
 * once, by name plus JNI type descriptor, and all later calls go through those cached IDs. Results
 * that are Java objects come back as raw references and are wrapped in a new .NET wrapper before
 * return, while byte arrays are unwrapped through JByteArray.
 */
using java.lang;
using Caffeine.Jni;

namespace java.security 
{
    public class SecureRandom : java.util.Random    
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JMethod getInstance_mid0;
        static readonly JMethod getInstance_mid1;
        static readonly JMethod getInstance_mid2;
        static readonly JMethod setSeed_mid3;
        static readonly JMethod getAlgorithm_mid4;
        static readonly JMethod getProvider_mid5;
        static readonly JMethod generateSeed_mid6;
        static readonly JMethod getSeed_mid7;
        static readonly JMethod setSeed_mid8;
        static readonly JMethod nextBytes_mid9;
        /// <summary>
        /// Runs once before the type is first used. Descriptors such as ([B)V (byte array in, void
        /// out) and (J)V (long in) are what tell apart the two setSeed overloads and the three
        /// getInstance overloads, since they share names. If any lookup here throws, the type
        /// cannot be used at all.
        /// </summary>
        static SecureRandom()
        {
            clazz = JClass.ForName("java/security/SecureRandom");
            ctor0 = clazz.GetConstructor("([B)V");
            ctor1 = clazz.GetConstructor("()V");
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/SecureRandom;");
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/SecureRandom;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/SecureRandom;");
            setSeed_mid3 = clazz.GetMethod("setSeed", "([B)V");
            getAlgorithm_mid4 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            getProvider_mid5 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
            generateSeed_mid6 = clazz.GetMethod("generateSeed", "(I)[B");
            getSeed_mid7 = clazz.GetStaticMethod("getSeed", "(I)[B");
            setSeed_mid8 = clazz.GetMethod("setSeed", "(J)V");
            nextBytes_mid9 = clazz.GetMethod("nextBytes", "([B)V");
        }
        public SecureRandom(byte[] arg0) : base(ctor0, arg0)
        {
        }
        public SecureRandom() : base(ctor1)
        {
        }
        protected SecureRandom(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Adopts an existing Java reference without constructing anything; each getInstance uses
        /// this to wrap the object Java returns.
        /// </summary>
        public SecureRandom(JObject other) : base(other)
        {
        }
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Static JNI calls take a null receiver. The casts to java.lang.Object keep both arguments
        /// as object references in the params list. This overload takes an algorithm name and a
        /// Provider object.
        /// </summary>
        public static SecureRandom getInstance(java.lang.String arg0, Provider arg1)
        {
            SecureRandom retVal;
            retVal = new SecureRandom(getInstance_mid0.CallObject((JObject)null, ((java.lang.Object)(arg0)), ((java.lang.Object)(arg1))));
            return retVal;
        }
        public static SecureRandom getInstance(java.lang.String arg0, java.lang.String arg1)
        {
            SecureRandom retVal;
            retVal = new SecureRandom(getInstance_mid1.CallObject((JObject)null, ((java.lang.Object)(arg0)), ((java.lang.Object)(arg1))));
            return retVal;
        }
        public static SecureRandom getInstance(java.lang.String arg0)
        {
            SecureRandom retVal;
            retVal = new SecureRandom(getInstance_mid2.CallObject((JObject)null, ((java.lang.Object)(arg0))));
            return retVal;
        }
        public virtual void setSeed(byte[] arg0)
        {
            setSeed_mid3.CallVoid(this, arg0);
        }
        public virtual java.lang.String getAlgorithm()
        {
            java.lang.String retVal = new java.lang.String(getAlgorithm_mid4.CallObject(this));
            return retVal;
        }
        public Provider getProvider()
        {
            // The returned reference is wrapped in the concrete ProviderJNIImpl class.
            ProviderJNIImpl retVal = new ProviderJNIImpl(getProvider_mid5.CallObject(this));
            return retVal;
        }
        public virtual byte[] generateSeed(int arg0)
        {
            // Asks Java for arg0 seed bytes, wraps the returned Java array in JByteArray and hands
            // back its Elements as a .NET byte array.
            JByteArray retVal = new JByteArray(generateSeed_mid6.CallObject(this, arg0));
            return ((byte[])(retVal.Elements));
        }
        public static byte[] getSeed(int arg0)
        {
            JByteArray retVal = new JByteArray(getSeed_mid7.CallObject((JObject)null, arg0));
            return ((byte[])(retVal.Elements));
        }
        public override void setSeed(long arg0)
        {
            setSeed_mid8.CallVoid(this, arg0);
        }
        public override void nextBytes(byte[] arg0)
        {
            nextBytes_mid9.CallVoid(this, arg0);
        }
    }
}
