/*
 * Wraps a Java AttributedCharacterIterator.Attribute object so C# code can call its equals,
 * hashCode and toString. The static constructor resolves the Java class and the three method
 * handles once, and each method forwards to the Java object.
 */
using System;
using Caffeine.Jni;

namespace java.text {
	public class AttributedCharacterIterator_Attribute : java.lang.Object, java.io.Serializable {

		private static readonly JClass clazz;

		public static JClass JClass { get { return clazz; } }

		protected AttributedCharacterIterator_Attribute(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public AttributedCharacterIterator_Attribute(JObject other) : base(other) {}

		/// <summary>
		/// Sealed to match the final Java method, and the comparison runs on the Java side.
		/// </summary>
		public sealed override bool equals(java.lang.Object arg0) {
			var ret = equals_mid0.CallBoolean(this, arg0);
			return ret;
		}
		public override java.lang.String toString() {
			var ret = new java.lang.String(toString_mid1.CallObject(this));
			return ret;
		}
		public sealed override int hashCode() {
			var ret = hashCode_mid2.CallInt(this);
			return ret;
		}

		private static readonly JMethod equals_mid0;
		private static readonly JMethod toString_mid1;
		private static readonly JMethod hashCode_mid2;

		static AttributedCharacterIterator_Attribute() {
			// JNI names the Java nested class with a dollar sign, while the C# class name uses an
			// underscore.
			clazz = JClass.ForName("java/text/AttributedCharacterIterator$Attribute");
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
		}
	}
}
