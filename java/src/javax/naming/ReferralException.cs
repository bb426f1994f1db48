/*
 * Declares the Java javax.naming.ReferralException for C# as an abstract class. The static
 * constructor resolves the class and handles for the referral methods, while the methods
 * themselves are abstract and are implemented by a subclass such as ReferralExceptionJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace javax.naming {
	public abstract class ReferralException : NamingException {
		private static readonly JClass clazz;
		private static readonly JMethod getReferralContext_mid0;
		private static readonly JMethod getReferralContext_mid1;
		private static readonly JMethod getReferralInfo_mid2;
		private static readonly JMethod retryReferral_mid3;
		private static readonly JMethod skipReferral_mid4;
		static ReferralException() {
			clazz = JClass.ForName("javax/naming/ReferralException");
			getReferralContext_mid0 = clazz.GetMethod("getReferralContext", "()Ljavax/naming/Context;");
			getReferralContext_mid1 = clazz.GetMethod("getReferralContext", "(Ljava/util/Hashtable;)Ljavax/naming/Context;");
			getReferralInfo_mid2 = clazz.GetMethod("getReferralInfo", "()Ljava/lang/Object;");
			retryReferral_mid3 = clazz.GetMethod("retryReferral", "()V");
			skipReferral_mid4 = clazz.GetMethod("skipReferral", "()Z");
		}

		/// <summary>
		/// There is no public constructor that creates a new Java object; instances come from a
		/// subclass or by adopting an existing reference.
		/// </summary>
		protected ReferralException(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public ReferralException(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public abstract Context getReferralContext();
		public abstract Context getReferralContext(java.util.Hashtable arg0);
		public abstract java.lang.Object getReferralInfo();
		public abstract void retryReferral();
		public abstract bool skipReferral();
	}
}
