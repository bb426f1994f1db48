/*
 * Exposes the Java NestingKind enum through Caffeine.Jni: the static members call Java static
 * methods with a null receiver, and isNested runs on a wrapped constant.
 */
using System;

namespace javax.lang.model.element
{
	public sealed class NestingKind : java.lang.Enum
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod values_mid0, valueOf_mid1, isNested_mid2;

		static NestingKind() {
			clazz = Caffeine.Jni.JClass.ForName("javax/lang/model/element/NestingKind");
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/lang/model/element/NestingKind;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/lang/model/element/NestingKind;");
			isNested_mid2 = clazz.GetMethod("isNested", "()Z");
		}

		protected NestingKind(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

		public NestingKind(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public static NestingKind[] values()
		{
			// Wraps the returned Java array as a JObjectArray, then casts its Elements through
			// object to the NestingKind array type.
			return (NestingKind[])(object)((Caffeine.Jni.JArray)new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null))).Elements;
		}

		public static NestingKind valueOf(java.lang.String arg0)
		{
			// arg0 must be the exact name of a constant; Java throws for any other string.
			return new NestingKind(valueOf_mid1.CallObject(null, arg0));
		}

		public bool isNested()
		{
			return isNested_mid2.CallBoolean(this);
		}
	}
}
