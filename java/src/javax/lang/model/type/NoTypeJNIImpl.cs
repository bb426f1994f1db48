/*
 * Proxies a Java javax.lang.model.type.NoType object. Handles for its equals, toString, hashCode,
 * accept and getKind methods are resolved once on the NoType interface, and each C# method calls
 * the matching handle on the wrapped reference. Object results are wrapped in java.lang.String,
 * java.lang.Object or TypeKind, while primitives are returned directly.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.type {
	public sealed class NoTypeJNIImpl : java.lang.Object, NoType, TypeMirror {
		private static readonly JClass clazz;
		private static readonly JMethod equals_mid0;
		private static readonly JMethod toString_mid1;
		private static readonly JMethod hashCode_mid2;
		private static readonly JMethod accept_mid3;
		private static readonly JMethod getKind_mid4;
		static NoTypeJNIImpl() {
			clazz = JClass.ForName("javax/lang/model/type/NoType");
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
			accept_mid3 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
			getKind_mid4 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");
		}

		public NoTypeJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get {
			return clazz;
		}}
		public bool equals(java.lang.Object arg0) {
			bool returnValue = equals_mid0.CallBoolean(this, arg0);
			return returnValue;
		}
		public java.lang.String toString() {
			java.lang.String returnValue = new java.lang.String(toString_mid1.CallObject(this));
			return returnValue;
		}
		public int hashCode() {
			int returnValue = hashCode_mid2.CallInt(this);
			return returnValue;
		}
		public java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1) {
			// The visitor and its extra argument are passed on in that order, and the visitor's
			// result comes back as an untyped java.lang.Object.
			java.lang.Object returnValue = new java.lang.Object(accept_mid3.CallObject(this, arg0, arg1));
			return returnValue;
		}
		public TypeKind getKind() {
			TypeKind returnValue = new TypeKind(getKind_mid4.CallObject(this));
			return returnValue;
		}
	}
}
