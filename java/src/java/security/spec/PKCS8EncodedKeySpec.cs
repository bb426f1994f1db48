/*
 * Wraps java/security/spec/PKCS8EncodedKeySpec. The public constructor builds the Java object from
 * encoded key bytes via the ([B)V constructor. The two overrides forward getEncoded and getFormat
 * to handles resolved once in the static constructor.
 */
using System;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.security.spec
{
    public class PKCS8EncodedKeySpec : EncodedKeySpec
    {
        private readonly static JClass clazz;
        private readonly static JConstructor ctor0;
        private readonly static JMethod getEncoded_mid0;
        private readonly static JMethod getFormat_mid1;
        static PKCS8EncodedKeySpec()
        {
            clazz = JClass.ForName("java/security/spec/PKCS8EncodedKeySpec");
            ctor0 = clazz.GetConstructor("([B)V");
            getEncoded_mid0 = clazz.GetMethod("getEncoded","()[B");
            getFormat_mid1 = clazz.GetMethod("getFormat","()Ljava/lang/String;");
        }
        /// <summary>
        /// A byte[] does not convert to object[] because byte is a value type, so params wraps it
        /// as a single argument, as the ([B)V descriptor needs. A reference-type array, by
        /// contrast, would be spread into separate arguments.
        /// </summary>
        public PKCS8EncodedKeySpec(byte[] arg0) : base(ctor0, arg0) {
        }
        protected PKCS8EncodedKeySpec(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public PKCS8EncodedKeySpec(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public override byte[] getEncoded()
        {
            JByteArray ret = new JByteArray(getEncoded_mid0.CallObject(this));
            return (byte[])ret.Elements;
        }
        
        public sealed override java.lang.String getFormat()
        {
            java.lang.String ret = new java.lang.String(getFormat_mid1.CallObject(this));
            return ret;
        }        
    }
}
