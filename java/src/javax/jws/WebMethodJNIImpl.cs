/*
 * Wraps a Java reference to a javax.jws.WebMethod annotation instance so its element values can be
 * read from C#. Each accessor forwards to a method ID found once on the annotation interface by
 * name and signature, wrapping String and Class results in new C# wrappers. equals, hashCode,
 * toString and annotationType come from the Annotation contract and also run on the Java side.
 */
using System;
using Caffeine.Jni;

namespace javax.jws {
	public sealed class WebMethodJNIImpl : java.lang.Object, WebMethod, java.lang.annotation.Annotation {
		private static readonly JClass clazz = JClass.ForName("javax/jws/WebMethod");
		private static readonly JMethod action_mid0 = clazz.GetMethod("action", "()Ljava/lang/String;");
		private static readonly JMethod exclude_mid1 = clazz.GetMethod("exclude", "()Z");
		private static readonly JMethod operationName_mid2 = clazz.GetMethod("operationName", "()Ljava/lang/String;");
		private static readonly JMethod equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
		private static readonly JMethod annotationType_mid6 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		public WebMethodJNIImpl(JObject other) : base(other) {}
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// action and operationName return Java strings, wrapped in a fresh C# object on each call.
		/// </summary>
		public java.lang.String action() {
			java.lang.String ret = new java.lang.String(action_mid0.CallObject(this));
			return ret;
		}
		public bool exclude() {
			bool ret = exclude_mid1.CallBoolean(this);
			return ret;
		}
		public java.lang.String operationName() {
			java.lang.String ret = new java.lang.String(operationName_mid2.CallObject(this));
			return ret;
		}
		public bool equals(java.lang.Object arg0) {
			bool ret = equals_mid3.CallBoolean(this, arg0);
			return ret;
		}
		public java.lang.String toString() {
			java.lang.String ret = new java.lang.String(toString_mid4.CallObject(this));
			return ret;
		}
		public int hashCode() {
			int ret = hashCode_mid5.CallInt(this);
			return ret;
		}
		/// <summary>
		/// Returns a new java.lang.Class wrapper around the Java Class reference that names the
		/// annotation type.
		/// </summary>
		public java.lang.Class annotationType() {
			java.lang.Class ret = new java.lang.Class(annotationType_mid6.CallObject(this));
			return ret;
		}
	}
}
