/*
 * Binds java.rmi.activation.ActivationID through JNI. It can be built from an Activator or by
 * wrapping an existing Java object. activate, equals and hashCode each forward to the Java method
 * through a handle cached in the static constructor.
 */
using System;
using Caffeine.Jni;
namespace java.rmi.activation {
	public class ActivationID : java.lang.Object, java.io.Serializable  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod activate_mid0;
		private static readonly JMethod equals_mid1;
		private static readonly JMethod hashCode_mid2;
		static ActivationID() {
			clazz = JClass.ForName("java/rmi/activation/ActivationID");
			ctor0 = clazz.GetConstructor("(Ljava/rmi/activation/Activator;)V");
			activate_mid0 = clazz.GetMethod("activate", "(Z)Ljava/rmi/Remote;");
			equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
		} // ActivationID()
		public ActivationID(Activator arg0) : base(ctor0, arg0)  {
		}
		protected ActivationID(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public ActivationID(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Remote is an interface, so the returned reference is wrapped in the concrete
		/// RemoteJNIImpl class. The flag is passed to Java as a boolean.
		/// </summary>
		public virtual Remote activate(bool arg0) {
				var rval = new RemoteJNIImpl(activate_mid0.CallObject(this, arg0));
				return rval;
		}
		/// <summary>
		/// Equality is decided by Java's equals on the wrapped objects. This keeps it consistent
		/// with hashCode below, which also comes from Java.
		/// </summary>
		public override bool equals(java.lang.Object arg0) {
			bool rval = equals_mid1.CallBoolean(this, arg0);
			return rval;
		}
		public override int hashCode() {
			int rval = hashCode_mid2.CallInt(this);
			return rval;
		}
	} // java.rmi.activation.ActivationID
}
