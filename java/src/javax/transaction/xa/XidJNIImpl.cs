/*
 * A C# wrapper that exposes a Java transaction-branch identifier through JNI. The static
 * constructor resolves the Java type and three method IDs once. Each getter then forwards to the
 * Java object held by the base class and turns the JNI result into a C# value.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace javax.transaction.xa
{
    public sealed class XidJNIImpl : java.lang.Object, Xid
    {
        private static readonly JClass clazz;
        /// <summary>
        /// These two limits are fixed C# values. They are not read from the Java side.
        /// </summary>
        public static readonly int MAXGTRIDSIZE = 64;
        public static readonly int MAXBQUALSIZE = 64;
        private static readonly JMethod getBranchQualifier_mid0;
        private static readonly JMethod getFormatId_mid1;
        private static readonly JMethod getGlobalTransactionId_mid2;
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Runs once, before first use. The class must be resolved before the method lookups on it.
        /// Each lookup matches both the name and the JNI descriptor, for example "()[B" for a
        /// method that takes nothing and returns a byte array.
        /// </summary>
        static XidJNIImpl()
        {
            clazz = JClass.ForName("javax/transaction/xa/Xid");
            getBranchQualifier_mid0 = clazz.GetMethod("getBranchQualifier", "()[B");
            getFormatId_mid1 = clazz.GetMethod("getFormatId", "()I");
            getGlobalTransactionId_mid2 = clazz.GetMethod("getGlobalTransactionId", "()[B");
        }
        public XidJNIImpl(JObject other) : base(other){}
        public byte[] getBranchQualifier()
        {
            // The raw object reference is wrapped as a JByteArray so that its elements can be read
            // out as a C# byte[].
            byte[] _retval = (byte[])new JByteArray(getBranchQualifier_mid0.CallObject(this)).Elements;
            return _retval;
        }
        public int getFormatId()
        {
            int _retval = getFormatId_mid1.CallInt(this);
            return _retval;
        }
        public byte[] getGlobalTransactionId()
        {
            byte[] _retval = (byte[])new JByteArray(getGlobalTransactionId_mid2.CallObject(this)).Elements;
            return _retval;
        }
    }
}
