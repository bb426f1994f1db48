/*
 * Resolves the Java class and three method handles once, in static initializers. Each non-abstract
 * method then calls its handle with the wrapper itself as the Java target, so no per-call lookup
 * happens.
 */
using System;
using Caffeine.Jni;

namespace java.text {
	/// <summary>
	/// Base for Java BreakIterator wrappers; subclasses supply the abstract boundary moves, while
	/// preceding, isBoundary and clone call Java directly.
	/// </summary>
	public abstract class BreakIterator : java.lang.Object, java.lang.Cloneable {

		/// <summary>
		/// This field must come before the three handles, because static field initializers run in
		/// textual order. If it were moved lower, clazz would still be null when they read it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/text/BreakIterator");
		private static readonly JMethod clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
		private static readonly JMethod preceding_mid1 = clazz.GetMethod("preceding", "(I)I");
		private static readonly JMethod isBoundary_mid2 = clazz.GetMethod("isBoundary", "(I)Z");

		public static new JClass JClass { get { return clazz; } }

		protected BreakIterator(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public BreakIterator(JObject other) : base(other) {}

		public abstract int first();
		public abstract int last();
		public abstract int next(int arg0);
		public abstract int next();
		public abstract int previous();
		public abstract int following(int arg0);
		public abstract int current();
		public abstract java.text.CharacterIterator getText();
		public abstract void setText(java.text.CharacterIterator arg0);

		public virtual java.lang.Object clone() {
			// The Java result is wrapped as a plain java.lang.Object, so a caller that needs a
			// BreakIterator type must wrap the reference again.
			return new java.lang.Object(clone_mid0.CallObject(this));
		}

		public virtual int preceding(int arg0) {
			return preceding_mid1.CallInt(this, arg0);
		}

		public virtual bool isBoundary(int arg0) {
			return isBoundary_mid2.CallBoolean(this, arg0);
		}
	}
}
