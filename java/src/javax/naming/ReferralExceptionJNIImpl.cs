/*
 * Concrete proxy for a Java ReferralException. It adopts an existing Java reference and implements
 * each abstract referral method by calling a handle that it resolves itself on
 * javax/naming/ReferralException. Context results are wrapped in ContextJNIImpl, referral info in
 * a plain java.lang.Object, and the boolean from skipReferral is returned directly.
 */
using System;
using Caffeine.Jni;

namespace javax.naming {
	public sealed class ReferralExceptionJNIImpl : ReferralException {
		private static readonly JClass clazz;
		private static readonly JMethod getReferralContext_mid0;
		private static readonly JMethod getReferralContext_mid1;
		private static readonly JMethod getReferralInfo_mid2;
		private static readonly JMethod retryReferral_mid3;
		private static readonly JMethod skipReferral_mid4;
		static ReferralExceptionJNIImpl() {
			clazz = JClass.ForName("javax/naming/ReferralException");
			getReferralContext_mid0 = clazz.GetMethod("getReferralContext", "()Ljavax/naming/Context;");
			// The two getReferralContext overloads differ only by descriptor; this one takes a
			// java.util.Hashtable argument.
			getReferralContext_mid1 = clazz.GetMethod("getReferralContext", "(Ljava/util/Hashtable;)Ljavax/naming/Context;");
			getReferralInfo_mid2 = clazz.GetMethod("getReferralInfo", "()Ljava/lang/Object;");
			retryReferral_mid3 = clazz.GetMethod("retryReferral", "()V");
			skipReferral_mid4 = clazz.GetMethod("skipReferral", "()Z");
		}

		public ReferralExceptionJNIImpl(JObject other) : base(other) {}

		public override Context getReferralContext() {
			ContextJNIImpl returnValue = new ContextJNIImpl(getReferralContext_mid0.CallObject(this));
			return returnValue;
		}
		/// <summary>
		/// The Hashtable is passed to Java unchanged, and the returned context is wrapped in a new
		/// ContextJNIImpl.
		/// </summary>
		public override Context getReferralContext(java.util.Hashtable arg0) {
			ContextJNIImpl returnValue = new ContextJNIImpl(getReferralContext_mid1.CallObject(this, arg0));
			return returnValue;
		}
		public override java.lang.Object getReferralInfo() {
			java.lang.Object returnValue = new java.lang.Object(getReferralInfo_mid2.CallObject(this));
			return returnValue;
		}
		public override void retryReferral() {
			retryReferral_mid3.CallVoid(this);
		}
		public override bool skipReferral() {
			bool returnValue = skipReferral_mid4.CallBoolean(this);
			return returnValue;
		}
	}
}
