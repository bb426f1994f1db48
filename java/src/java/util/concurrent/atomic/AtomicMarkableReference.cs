/*
 * Wraps a Java AtomicMarkableReference, which holds a reference and a boolean mark that are read
 * and updated together atomically. Every method forwards through handles resolved once in the
 * static constructor. The state lives only in the Java object, so wrappers around the same Java
 * reference share it.
 */
using System;
using Caffeine.Jni;

namespace java.util.concurrent.atomic {
	public class AtomicMarkableReference : java.lang.Object {

		private static readonly JClass clazz;

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// Referencing ctor0 runs the static constructor first, so the handle is set before the
		/// base constructor creates the Java object with the initial reference and mark.
		/// </summary>
		public AtomicMarkableReference(java.lang.Object arg0, bool arg1) : base(ctor0, arg0, arg1) {}

		protected AtomicMarkableReference(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public AtomicMarkableReference(JObject other) : base(other) {}

		/// <summary>
		/// The Java method writes the current mark into element 0 and returns the reference, so the
		/// array needs at least one element.
		/// </summary>
		public virtual java.lang.Object get(bool[] arg0) {
			var ret = new java.lang.Object(get_mid0.CallObject(this, arg0));
			return ret;
		}
		public virtual void set(java.lang.Object arg0, bool arg1) {
			set_mid1.CallVoid(this, arg0, arg1);
		}
		/// <summary>
		/// Succeeds only if the current reference is the same Java object as the first argument
		/// (identity, not equals) and the mark equals the third argument. In that case both are
		/// replaced by the second and fourth arguments.
		/// </summary>
		public virtual bool compareAndSet(java.lang.Object arg0, java.lang.Object arg1, bool arg2, bool arg3) {
			var ret = compareAndSet_mid2.CallBoolean(this, arg0, arg1, arg2, arg3);
			return ret;
		}
		public virtual bool weakCompareAndSet(java.lang.Object arg0, java.lang.Object arg1, bool arg2, bool arg3) {
			var ret = weakCompareAndSet_mid3.CallBoolean(this, arg0, arg1, arg2, arg3);
			return ret;
		}
		public virtual java.lang.Object getReference() {
			var ret = new java.lang.Object(getReference_mid4.CallObject(this));
			return ret;
		}
		public virtual bool attemptMark(java.lang.Object arg0, bool arg1) {
			var ret = attemptMark_mid5.CallBoolean(this, arg0, arg1);
			return ret;
		}
		public virtual bool isMarked() {
			var ret = isMarked_mid6.CallBoolean(this);
			return ret;
		}

		private static readonly JConstructor ctor0;
		private static readonly JMethod get_mid0;
		private static readonly JMethod set_mid1;
		private static readonly JMethod compareAndSet_mid2;
		private static readonly JMethod weakCompareAndSet_mid3;
		private static readonly JMethod getReference_mid4;
		private static readonly JMethod attemptMark_mid5;
		private static readonly JMethod isMarked_mid6;

		static AtomicMarkableReference() {
			clazz = JClass.ForName("java/util/concurrent/atomic/AtomicMarkableReference");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Object;Z)V");
			get_mid0 = clazz.GetMethod("get", "([Z)Ljava/lang/Object;");
			set_mid1 = clazz.GetMethod("set", "(Ljava/lang/Object;Z)V");
			compareAndSet_mid2 = clazz.GetMethod("compareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;ZZ)Z");
			weakCompareAndSet_mid3 = clazz.GetMethod("weakCompareAndSet", "(Ljava/lang/Object;Ljava/lang/Object;ZZ)Z");
			getReference_mid4 = clazz.GetMethod("getReference", "()Ljava/lang/Object;");
			attemptMark_mid5 = clazz.GetMethod("attemptMark", "(Ljava/lang/Object;Z)Z");
			isMarked_mid6 = clazz.GetMethod("isMarked", "()Z");
		}
	}
}
