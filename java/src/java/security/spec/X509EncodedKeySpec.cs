/*
 * Wraps the Java X509EncodedKeySpec class. It is built from a byte array through its ([B)V
 * constructor, and that handle is passed up through EncodedKeySpec's protected constructor, so the
 * Java constructor used is this class's own.
 */
namespace java.security.spec
{
    using Caffeine.Jni;

    public class X509EncodedKeySpec : EncodedKeySpec
    {
        static readonly JClass clazz = JClass.ForName("java/security/spec/X509EncodedKeySpec");
        static readonly JConstructor ctor0 = clazz.GetConstructor("([B)V");
        static readonly JMethod getEncoded_mid0 = clazz.GetMethod("getEncoded", "()[B");
        static readonly JMethod getFormat_mid1 = clazz.GetMethod("getFormat", "()Ljava/lang/String;");

        public X509EncodedKeySpec(byte[] arg0) : base(ctor0, arg0)
        {
        }
        protected X509EncodedKeySpec(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public X509EncodedKeySpec(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        /// <summary>
        /// Overrides the base getEncoded only to call a handle resolved on this class; the
        /// unwrapping through JByteArray is the same.
        /// </summary>
        public override byte[] getEncoded()
        {
            JByteArray jarr = new JByteArray(getEncoded_mid0.CallObject(this));
            return (byte[])jarr.Elements;
        }
        /// <summary>
        /// Fills in the base's abstract getFormat and is sealed, so further subclasses keep this
        /// forwarding.
        /// </summary>
        public sealed override global::java.lang.String getFormat()
        {
            global::java.lang.String jresult = new global::java.lang.String(getFormat_mid1.CallObject(this));
            return jresult;
        }
    }
}
