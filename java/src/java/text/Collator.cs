/*
 * Mirrors Java's abstract Collator for .NET over JNI. Concrete members call the Java methods
 * directly on the wrapped object through handles resolved once from JNI descriptors.
 * compare(String, String), getCollationKey and hashCode stay abstract and are supplied by
 * CollatorJNIImpl, which getInstance wraps around the Java collator. The strength and
 * decomposition constants carry the same int values as Java's, so they can be passed straight to
 * setStrength and setDecomposition.
 */
using System;

namespace java.text
{
    using java.util;
    using java.lang;
    using Caffeine.Jni;

    public abstract class Collator : java.lang.Object, java.util.Comparator, java.lang.Cloneable
    {
        private static readonly JClass clazz = JClass.ForName("java/text/Collator");
        /// <summary>
        /// Strength levels rise from PRIMARY 0 to IDENTICAL 3, and a higher level makes more
        /// differences count. At PRIMARY, letters that differ only in accent or case typically
        /// compare equal.
        /// </summary>
        public static readonly Int32 PRIMARY = 0;
        public static readonly Int32 SECONDARY = 1;
        public static readonly Int32 TERTIARY = 2;
        public static readonly Int32 IDENTICAL = 3;
        /// <summary>
        /// Decomposition modes reuse the values 0 to 2. Both kinds of constant are plain Int32, so
        /// only the setter that receives a value decides which meaning it has.
        /// </summary>
        public static readonly Int32 NO_DECOMPOSITION = 0;
        public static readonly Int32 CANONICAL_DECOMPOSITION = 1;
        public static readonly Int32 FULL_DECOMPOSITION = 2;
        private static readonly JMethod equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static readonly JMethod clone_mid1 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        /// <summary>
        /// The Object overload of compare satisfies java.util.Comparator; the String overload is
        /// left abstract below.
        /// </summary>
        private static readonly JMethod compare_mid2 = clazz.GetMethod("compare", "(Ljava/lang/Object;Ljava/lang/Object;)I");
        private static readonly JMethod compare_mid3 = clazz.GetMethod("compare", "(Ljava/lang/String;Ljava/lang/String;)I");
        private static readonly JMethod getInstance_mid4 = clazz.GetStaticMethod("getInstance", "()Ljava/text/Collator;");
        private static readonly JMethod getInstance_mid5 = clazz.GetStaticMethod("getInstance", "(Ljava/util/Locale;)Ljava/text/Collator;");
        private static readonly JMethod getAvailableLocales_mid6 = clazz.GetStaticMethod("getAvailableLocales", "()[Ljava/util/Locale;");
        private static readonly JMethod getCollationKey_mid7 = clazz.GetMethod("getCollationKey", "(Ljava/lang/String;)Ljava/text/CollationKey;");
        private static readonly JMethod getDecomposition_mid8 = clazz.GetMethod("getDecomposition", "()I");
        private static readonly JMethod getStrength_mid9 = clazz.GetMethod("getStrength", "()I");
        private static readonly JMethod setDecomposition_mid10 = clazz.GetMethod("setDecomposition", "(I)V");
        private static readonly JMethod setStrength_mid11 = clazz.GetMethod("setStrength", "(I)V");
        private static readonly JMethod equals_mid12 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod hashCode_mid13 = clazz.GetMethod("hashCode", "()I");

        protected Collator(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        public Collator(JObject other)
            : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

		/// <summary>
		/// Returns true when the Java collator ranks the two strings as equal at the current
		/// strength, which need not mean the strings are identical.
		/// </summary>
		public virtual global::System.Boolean equals(java.lang.String arg0, java.lang.String arg1)
        {
			return equals_mid0.CallBoolean(this, arg0, arg1);
        }

		public virtual java.lang.Object clone()
        {
			return new java.lang.Object(clone_mid1.CallObject(this));
        }

		/// <summary>
		/// Returns a negative, zero or positive value as arg0 sorts before, with or after arg1, as
		/// computed by Java.
		/// </summary>
		public virtual Int32 compare(java.lang.Object arg0, java.lang.Object arg1)
        {
			return compare_mid2.CallInt(this, arg0, arg1);
        }

		public abstract Int32 compare(java.lang.String arg0, java.lang.String arg1);

        /// <summary>
        /// Both getInstance overloads wrap the Java result in the concrete CollatorJNIImpl because
        /// Collator is abstract. The parameterless overload uses Java's default locale.
        /// </summary>
        public static java.text.Collator getInstance()
        {
			return new java.text.CollatorJNIImpl(getInstance_mid4.CallObject(null));
        }

        public static java.text.Collator getInstance(java.util.Locale arg0)
        {
			return new java.text.CollatorJNIImpl(getInstance_mid5.CallObject(null, arg0));
        }

        public static java.util.Locale[] getAvailableLocales()
        {
			// JObjectArray exposes the returned Java array's elements, which are cast to the
			// Locale proxy array.
			JObjectArray returnArray = new JObjectArray(getAvailableLocales_mid6.CallObject(null));
			return (java.util.Locale[])returnArray.Elements;
        }

		public abstract java.text.CollationKey getCollationKey(java.lang.String arg0);

		public virtual Int32 getDecomposition()
        {
			return getDecomposition_mid8.CallInt(this);
        }

		public virtual Int32 getStrength()
        {
			return getStrength_mid9.CallInt(this);
        }

		public virtual void setDecomposition(Int32 arg0)
        {
			setDecomposition_mid10.CallVoid(this, arg0);
        }

		/// <summary>
		/// arg0 should be one of PRIMARY through IDENTICAL, and it reaches Java unchanged.
		/// </summary>
		public virtual void setStrength(Int32 arg0)
        {
			setStrength_mid11.CallVoid(this, arg0);
        }

		public override global::System.Boolean equals(java.lang.Object arg0)
        {
			return equals_mid12.CallBoolean(this, arg0);
        }

		public abstract override Int32 hashCode();
    }
}
