/*
 * Binds the RMI activation group stub through JNI as a sealed wrapper. It is created from a remote
 * reference or from an existing Java object. Its only call, newInstance, runs the Java method of
 * the same name on the wrapped object and returns the result as a MarshalledObject.
 */
using Caffeine.Jni;
namespace java.rmi.activation {
	sealed public class ActivationGroup_Stub : java.rmi.server.RemoteStub, ActivationInstantiator, Remote  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod newInstance_mid0;
		static ActivationGroup_Stub() {
			clazz = JClass.ForName("java/rmi/activation/ActivationGroup_Stub");
			ctor0 = clazz.GetConstructor("(Ljava/rmi/server/RemoteRef;)V");
			// The handle is resolved by name and full descriptor: ActivationID and ActivationDesc
			// in, MarshalledObject out.
			newInstance_mid0 = clazz.GetMethod("newInstance", "(Ljava/rmi/activation/ActivationID;Ljava/rmi/activation/ActivationDesc;)Ljava/rmi/MarshalledObject;");
		} // ActivationGroup_Stub()
		public ActivationGroup_Stub(java.rmi.server.RemoteRef arg0) : base(ctor0, arg0)  {
		}
		protected ActivationGroup_Stub(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public ActivationGroup_Stub(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		public MarshalledObject newInstance(ActivationID arg0, ActivationDesc arg1) {
				// Invokes the cached Java method on this instance with both arguments, then wraps
				// the returned reference.
				var rval = new MarshalledObject(newInstance_mid0.CallObject(this, arg0, arg1));
				return rval;
		}
	} // java.rmi.activation.ActivationGroup_Stub
}
