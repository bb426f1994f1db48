/*
 * Wraps the abstract Java EncodedKeySpec. The byte[] constructor feeds the Java ([B)V constructor,
 * getEncoded forwards over JNI and returns the wrapped byte array's elements, and getFormat is
 * left abstract for subclasses.
 */
namespace java.security.spec
{
    using Caffeine.Jni;

    public abstract class EncodedKeySpec : global::java.lang.Object, KeySpec
    {
        static readonly JClass clazz = JClass.ForName("java/security/spec/EncodedKeySpec");
        static readonly JConstructor ctor0 = clazz.GetConstructor("([B)V");
        static readonly JMethod getEncoded_mid0 = clazz.GetMethod("getEncoded", "()[B");
        static readonly JMethod getFormat_mid1 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");

        public EncodedKeySpec(byte[] arg0) : base(ctor0, arg0)
        {
        }
        protected EncodedKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public EncodedKeySpec(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public virtual byte[] getEncoded()
        {
            JByteArray jarr = new JByteArray(getEncoded_mid0.CallObject(this));
            return (byte[])jarr.Elements;
        }
        /// <summary>
        /// Subclasses must supply this; X509EncodedKeySpec does so with a handle looked up on its
        /// own Java class.
        /// </summary>
        public abstract global::java.lang.String getFormat();
    }
}
