/*
 * Wraps a Java java.lang.Enum object for C# callers through JNI. The static constructor resolves
 * the Java class and one method handle per wrapped method once. Each instance method then calls
 * its handle on the Java object this instance holds. Primitive results come back as C# values, and
 * object results are wrapped in new proxy objects. Subclasses reuse these handles for the
 * inherited methods.
 */
using System;
using Caffeine.Jni;
namespace java
{
	namespace lang {
		public abstract class Enum: Object, Comparable, java.io.Serializable {
			private static readonly JClass clazz;
			private static readonly JMethod name_mid0;
			private static readonly JMethod compareTo_mid1;
			private static readonly JMethod compareTo_mid2;
			private static readonly JMethod valueOf_mid3;
			private static readonly JMethod getDeclaringClass_mid4;
			private static readonly JMethod ordinal_mid5;
			private static readonly JMethod equals_mid6;
			private static readonly JMethod toString_mid7;
			private static readonly JMethod hashCode_mid8;

			static Enum() {
				clazz = JClass.ForName("java/lang/Enum");
				name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
				compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
				compareTo_mid2 = clazz.GetMethod("compareTo", "(Ljava/lang/Enum;)I");
				// Looked up with GetStaticMethod because valueOf is static in Java, so valueOf
				// below passes null as the receiver.
				valueOf_mid3 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/Class;Ljava/lang/String;)Ljava/lang/Enum;");
				getDeclaringClass_mid4 = clazz.GetMethod("getDeclaringClass", "()Ljava/lang/Class;");
				ordinal_mid5 = clazz.GetMethod("ordinal", "()I");
				equals_mid6 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
				toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
				hashCode_mid8 = clazz.GetMethod("hashCode", "()I");
			}

			protected Enum(JConstructor ctr, params object[] args) : base(ctr, args) {}

		    public static JClass JClass { get { return clazz; } }

			public Enum(Caffeine.Jni.JObject other) : base(other) {}

			public String name() {
				String return_ = new java.lang.String(name_mid0.CallObject(this));
				return return_;
			}
			public virtual int compareTo(Object arg0) {
				int return_ = compareTo_mid1.CallInt(this, arg0);
				return return_;
			}
			public int compareTo(Enum arg0) {
				int return_ = compareTo_mid2.CallInt(this, arg0);
				return return_;
			}
			public static Enum valueOf(Class arg0, String arg1) {
				// Enum is abstract, so the returned handle is wrapped in EnumJNIImpl rather than
				// in this type.
				Enum return_ = new java.lang.EnumJNIImpl(valueOf_mid3.CallObject(null, arg0, arg1));
				return return_;
			}
			public Class getDeclaringClass() {
				Class return_ = new java.lang.Class(getDeclaringClass_mid4.CallObject(this));
				return return_;
			}
			public int ordinal() {
				int return_ = ordinal_mid5.CallInt(this);
				return return_;
			}
			/// <summary>
			/// Sealed, like hashCode below, so enum subclasses such as StandardLocation cannot
			/// replace equality or hashing and always go to the Java implementation.
			/// </summary>
			public sealed override bool equals(Object arg0) {
				bool return_ = equals_mid6.CallBoolean(this, arg0);
				return return_;
			}
			public override String toString() {
				String return_ = new java.lang.String(toString_mid7.CallObject(this));
				return return_;
			}
			public sealed override int hashCode() {
				int return_ = hashCode_mid8.CallInt(this);
				return return_;
			}
		}
	}
}
