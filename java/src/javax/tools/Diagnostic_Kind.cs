/*
 * Mirrors the Java Diagnostic.Kind enum: the static constructor resolves its static values and
 * valueOf methods, and both wrappers call them with a null receiver.
 */
using System;
using Caffeine;
using Caffeine.Jni;
namespace javax.tools
{
	public sealed class Diagnostic_Kind : java.lang.Enum
	{
		static Diagnostic_Kind()
		{
			clazz = JClass.ForName("javax/tools/Diagnostic$Kind");
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/tools/Diagnostic$Kind;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/tools/Diagnostic$Kind;");
		}
		protected Diagnostic_Kind(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public Diagnostic_Kind(JObject other) : base(other) {}
		private static readonly JClass clazz;
		public static JClass JClass
		{
			get { return clazz; }
		}
		public static Diagnostic_Kind[] values() {
			// values returns a Java array, so it is wrapped in JObjectArray and its Elements cast
			// to the C# enum wrapper array.
			var joa = new JObjectArray(values_mid0.CallObject(null));
			return (Diagnostic_Kind[])joa.Elements;
		}
		public static Diagnostic_Kind valueOf(java.lang.String arg0) {
			return new Diagnostic_Kind(valueOf_mid1.CallObject(null, arg0));
		}
		private static readonly JMethod values_mid0;
		private static readonly JMethod valueOf_mid1;
	}
}
