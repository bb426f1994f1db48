/*
 * Supplies the getContent that RefAddr leaves abstract, so a RefAddr reference that comes from
 * Java can be wrapped and its content read through a handle of its own.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming {
	public sealed class RefAddrJNIImpl : RefAddr {
		static RefAddrJNIImpl(){
			clazz = JClass.ForName("javax/naming/RefAddr");
			getContent_mid1 = clazz.GetMethod("getContent", "()Ljava/lang/Object;");
		}

		private readonly static JClass clazz;
		private readonly static JMethod getContent_mid1;

		public RefAddrJNIImpl(JObject other) : base(other) {}

		public override java.lang.Object getContent(){
			java.lang.Object rc = new java.lang.Object(getContent_mid1.CallObject(this));
			return rc;
		}
	}
}
