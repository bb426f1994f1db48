/*
 * Proxies an existing Java object through the method IDs of the Java RemoteCall interface, so each
 * call goes to whatever class that object really is. Each C# method invokes its cached ID on the
 * wrapped reference. For stream results, the returned reference is wrapped in a new
 * ObjectInputJNIImpl or ObjectOutputJNIImpl.
 */
using Caffeine.Jni;
using System;

namespace java.rmi.server {
	public sealed class RemoteCallJNIImpl : java.lang.Object, RemoteCall {
		private static readonly JClass clazz;
		private static readonly JMethod getInputStream_mid0;
		private static readonly JMethod getOutputStream_mid1;
		private static readonly JMethod done_mid2;
		private static readonly JMethod executeCall_mid3;
		private static readonly JMethod getResultStream_mid4;
		private static readonly JMethod releaseInputStream_mid5;
		private static readonly JMethod releaseOutputStream_mid6;

		static RemoteCallJNIImpl() {
			// The lookup targets the interface, not a concrete class, so the only constructor
			// wraps a reference obtained elsewhere.
			clazz = JClass.ForName("java/rmi/server/RemoteCall");
			getInputStream_mid0 = clazz.GetMethod("getInputStream", "()Ljava/io/ObjectInput;");
			getOutputStream_mid1 = clazz.GetMethod("getOutputStream", "()Ljava/io/ObjectOutput;");
			done_mid2 = clazz.GetMethod("done", "()V");
			executeCall_mid3 = clazz.GetMethod("executeCall", "()V");
			getResultStream_mid4 = clazz.GetMethod("getResultStream", "(Z)Ljava/io/ObjectOutput;");
			releaseInputStream_mid5 = clazz.GetMethod("releaseInputStream", "()V");
			releaseOutputStream_mid6 = clazz.GetMethod("releaseOutputStream", "()V");
		}
		public RemoteCallJNIImpl(JObject other) : base(other) {}
		public static new JClass JClass { get { return clazz; } }

		// Method declarations
		public java.io.ObjectInput getInputStream() {
			// A fresh wrapper is built on every call, and nothing is cached between calls.
			var res = new java.io.ObjectInputJNIImpl(getInputStream_mid0.CallObject(this));
			return res;
		}
		public java.io.ObjectOutput getOutputStream() {
			var res = new java.io.ObjectOutputJNIImpl(getOutputStream_mid1.CallObject(this));
			return res;
		}
		public void done() {
			done_mid2.CallVoid(this);
		}
		public void executeCall() {
			executeCall_mid3.CallVoid(this);
		}
		public java.io.ObjectOutput getResultStream(bool arg0) {
			// The C# bool is sent as the Java boolean that the "(Z)" descriptor expects.
			var res = new java.io.ObjectOutputJNIImpl(getResultStream_mid4.CallObject(this, arg0));
			return res;
		}
		public void releaseInputStream() {
			releaseInputStream_mid5.CallVoid(this);
		}
		public void releaseOutputStream() {
			releaseOutputStream_mid6.CallVoid(this);
		}
	}
}
