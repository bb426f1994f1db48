/*
 * Wraps java.security.MessageDigest for C# over JNI. The static constructor resolves the Java
 * class and seventeen method handles once. Instance methods invoke those handles on the wrapped
 * Java object, while static ones pass null as the target. Because MessageDigest is abstract, every
 * getInstance result is wrapped in the sealed MessageDigestJNIImpl subclass. The usual call order
 * is getInstance, then any number of update calls, then one digest call, which on the Java side
 * finishes the hash and resets the object for reuse.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    /// <summary>
    /// This MessageDigest class provides applications the functionality of a message digest algorithm, such as SHA-1 or SHA-256. Message digests are secure one-way hash functions that take arbitrary-sized data and output a fixed-length hash value.
    /// </summary>
    public abstract class MessageDigest : java.security.MessageDigestSpi
    {
        protected MessageDigest (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public MessageDigest (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        

        

        /// <summary>
        /// Handles are numbered in the order the static constructor resolves them; overloads differ
        /// only by JNI signature.
        /// </summary>
        private static readonly JMethod getInstance_mid0, getInstance_mid1, getInstance_mid2, reset_mid3, update_mid4, update_mid5, update_mid6, update_mid7, digest_mid8, digest_mid9, digest_mid10, getAlgorithm_mid11, isEqual_mid12, getDigestLength_mid13, getProvider_mid14, toString_mid15, clone_mid16;

        /// <summary>
        /// Looks up an implementation by algorithm name, such as SHA-256. An unknown name makes
        /// Java throw NoSuchAlgorithmException.
        /// </summary>
        public static new java.security.MessageDigest getInstance (java.lang.String arg0)
        {
            var ret = new MessageDigestJNIImpl (getInstance_mid0.CallObject(null, arg0));
            return ret;
        }
        /// <summary>
        /// The second argument names the provider that must supply the algorithm.
        /// </summary>
        public static new java.security.MessageDigest getInstance (java.lang.String arg0, java.lang.String arg1)
        {
            var ret = new MessageDigestJNIImpl (getInstance_mid1.CallObject(null, arg0, arg1));
            return ret;
        }
        /// <summary>
        /// Takes a Provider object rather than a provider name.
        /// </summary>
        public static new java.security.MessageDigest getInstance (java.lang.String arg0, java.security.Provider arg1)
        {
            var ret = new MessageDigestJNIImpl (getInstance_mid2.CallObject(null, arg0, arg1));
            return ret;
        }
        /// <summary>
        /// Discards the data fed so far, so the next digest covers only later updates.
        /// </summary>
        public virtual void reset ()
        {
            reset_mid3.CallVoid(this);
        }
        /// <summary>
        /// Feeds the given number of bytes taken from the array, starting at the given offset.
        /// </summary>
        public new virtual void update (byte[] arg0, int arg1, int arg2)
        {
            update_mid4.CallVoid(this, arg0, arg1, arg2);
        }
        public virtual void update (byte[] arg0)
        {
            update_mid5.CallVoid(this, arg0);
        }
        /// <summary>
        /// Java consumes the buffer's bytes from its position up to its limit, which advances the
        /// position. Unlike the other overloads, this one is not virtual.
        /// </summary>
        public void update (java.nio.ByteBuffer arg0)
        {
            update_mid6.CallVoid(this, arg0);
        }
        /// <summary>
        /// Feeds one byte.
        /// </summary>
        public virtual void update (byte arg0)
        {
            update_mid7.CallVoid(this, arg0);
        }
        /// <summary>
        /// Applies a last update with the array and then finishes the hash. The Java result is
        /// copied out through JByteArray into a C# array.
        /// </summary>
        public virtual byte[] digest (byte[] arg0)
        {
            var arr = new JByteArray(digest_mid8.CallObject(this, arg0));
            return (byte[])arr.Elements;
        }
        /// <summary>
        /// Writes the hash into the caller's buffer at the given offset and returns the number of
        /// bytes written. Java throws DigestException if the allowed length is shorter than the
        /// hash.
        /// </summary>
        public new virtual int digest (byte[] arg0, int arg1, int arg2)
        {
            var ret = digest_mid9.CallInt(this, arg0, arg1, arg2);
            return ret;
        }
        /// <summary>
        /// Finishes the hash over all data fed since the last reset or digest call.
        /// </summary>
        public virtual byte[] digest ()
        {
            var arr = new JByteArray(digest_mid10.CallObject(this));
            return (byte[])arr.Elements;
        }
        public java.lang.String getAlgorithm ()
        {
            var ret = new java.lang.String (getAlgorithm_mid11.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Static comparison of two digests; the Java method returns true only if both arrays have
        /// the same length and the same bytes.
        /// </summary>
        public static bool isEqual (byte[] arg0, byte[] arg1)
        {
            var ret = isEqual_mid12.CallBoolean(null, arg0, arg1);
            return ret;
        }
        /// <summary>
        /// Java returns 0 when the provider cannot report the length.
        /// </summary>
        public int getDigestLength ()
        {
            var ret = getDigestLength_mid13.CallInt(this);
            return ret;
        }
        /// <summary>
        /// Wraps the result in ProviderJNIImpl.
        /// </summary>
        public java.security.Provider getProvider ()
        {
            var ret = new ProviderJNIImpl (getProvider_mid14.CallObject(this));
            return ret;
        }
        public override java.lang.String toString ()
        {
            var ret = new java.lang.String (toString_mid15.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Java throws CloneNotSupportedException when the implementation cannot be cloned. The
        /// copy is wrapped as a plain java.lang.Object, so a cast is needed to use it as a digest.
        /// </summary>
        public override java.lang.Object clone ()
        {
            var ret = new java.lang.Object (clone_mid16.CallObject(this));
            return ret;
        }

        static MessageDigest()
        {
            clazz = JClass.ForName("java/security/MessageDigest");
            
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/security/MessageDigest;");
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/lang/String;)Ljava/security/MessageDigest;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Provider;)Ljava/security/MessageDigest;");
            reset_mid3 = clazz.GetMethod("reset", "()V");
            update_mid4 = clazz.GetMethod("update", "([BII)V");
            update_mid5 = clazz.GetMethod("update", "([B)V");
            update_mid6 = clazz.GetMethod("update", "(Ljava/nio/ByteBuffer;)V");
            update_mid7 = clazz.GetMethod("update", "(B)V");
            digest_mid8 = clazz.GetMethod("digest", "([B)[B");
            digest_mid9 = clazz.GetMethod("digest", "([BII)I");
            digest_mid10 = clazz.GetMethod("digest", "()[B");
            getAlgorithm_mid11 = clazz.GetMethod("getAlgorithm", "()Ljava/lang/String;");
            isEqual_mid12 = clazz.GetStaticMethod("isEqual", "([B[B)Z");
            getDigestLength_mid13 = clazz.GetMethod("getDigestLength", "()I");
            getProvider_mid14 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
            toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            clone_mid16 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        }

        
    }

    /// <summary>
    /// This MessageDigest class provides applications the functionality of a message digest algorithm, such as SHA-1 or SHA-256. Message digests are secure one-way hash functions that take arbitrary-sized data and output a fixed-length hash value.
    /// </summary>
    public sealed class MessageDigestJNIImpl : java.security.MessageDigest
    {
        /// <summary>
        /// This is the only constructor, so this type can wrap existing Java references but cannot
        /// create new Java objects.
        /// </summary>
        public MessageDigestJNIImpl (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;

        

        

        
        

        /// <summary>
        /// Resolves the same Java class as the abstract base. The inherited method handles work on
        /// any reference it wraps.
        /// </summary>
        static MessageDigestJNIImpl()
        {
            clazz = JClass.ForName("java/security/MessageDigest");
        }

        
    }
}
