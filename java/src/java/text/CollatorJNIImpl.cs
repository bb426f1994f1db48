/*
 * Supplies the concrete Collator that getInstance returns. It wraps an existing Java collator and
 * implements the three abstract members by calling Java's Collator methods over JNI, using its own
 * handles resolved on the same Java class. Every other member is inherited.
 */
using System;

namespace java.text
{
    using java.util;
    using java.lang;
    using Caffeine.Jni;
	
    public sealed class CollatorJNIImpl : Collator
    {
        private static readonly JClass clazz = JClass.ForName("java/text/Collator");
        /// <summary>
        /// These constants hide the base class's constants and hold identical values, so
        /// Collator.PRIMARY and CollatorJNIImpl.PRIMARY can be used interchangeably.
        /// </summary>
        public new static readonly Int32 PRIMARY = 0;
        public new static readonly Int32 SECONDARY = 1;
        public new static readonly Int32 TERTIARY = 2;
        public new static readonly Int32 IDENTICAL = 3;
        public new static readonly Int32 NO_DECOMPOSITION = 0;
        public new static readonly Int32 CANONICAL_DECOMPOSITION = 1;
        public new static readonly Int32 FULL_DECOMPOSITION = 2;
        private static readonly JMethod compare_mid3 = clazz.GetMethod("compare", "(Ljava/lang/String;Ljava/lang/String;)I");
        private static readonly JMethod getCollationKey_mid7 = clazz.GetMethod("getCollationKey", "(Ljava/lang/String;)Ljava/text/CollationKey;");
        private static readonly JMethod hashCode_mid13 = clazz.GetMethod("hashCode", "()I");

        public CollatorJNIImpl(JObject other) : base(other)
        {
        }

		public override Int32 compare(java.lang.String arg0, java.lang.String arg1)
        {
			return compare_mid3.CallInt(this, arg0, arg1);
        }

		/// <summary>
		/// The returned Java key is wrapped in CollationKeyJNIImpl so that callers receive the .NET
		/// CollationKey type.
		/// </summary>
		public override java.text.CollationKey getCollationKey(java.lang.String arg0)
        {
			return new java.text.CollationKeyJNIImpl(getCollationKey_mid7.CallObject(this, arg0));
        }

		public override Int32 hashCode()
        {
			return hashCode_mid13.CallInt(this);
        }
    }
}
