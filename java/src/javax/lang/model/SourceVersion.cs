/*
 * Wraps the Java enum SourceVersion and its static helpers. The static constructor resolves the
 * class and seven static methods by JNI descriptor. Every member here except the constructors is
 * static, and each calls its Java method with a null JObject receiver. The enum-returning calls
 * values, valueOf, latest and latestSupported wrap their results in SourceVersion, while the three
 * name checks return the Java boolean directly.
 */
using System;


#pragma warning disable 1591

namespace javax.lang.model
{
	public sealed class SourceVersion : global::java.lang.Enum
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod values_mid0;
		private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;
		private static readonly global::Caffeine.Jni.JMethod latest_mid2;
		private static readonly global::Caffeine.Jni.JMethod isName_mid3;
		private static readonly global::Caffeine.Jni.JMethod isIdentifier_mid4;
		private static readonly global::Caffeine.Jni.JMethod isKeyword_mid5;
		private static readonly global::Caffeine.Jni.JMethod latestSupported_mid6;

		static SourceVersion()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/lang/model/SourceVersion");
			values_mid0 = clazz.GetStaticMethod ("values", "()[Ljavax/lang/model/SourceVersion;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Ljavax/lang/model/SourceVersion;");
			latest_mid2 = clazz.GetStaticMethod ("latest", "()Ljavax/lang/model/SourceVersion;");
			// The three checks take a CharSequence, as the descriptor
			// "(Ljava/lang/CharSequence;)Z" shows, and return a Java boolean, which is the
			// trailing Z.
			isName_mid3 = clazz.GetStaticMethod ("isName", "(Ljava/lang/CharSequence;)Z");
			isIdentifier_mid4 = clazz.GetStaticMethod ("isIdentifier", "(Ljava/lang/CharSequence;)Z");
			isKeyword_mid5 = clazz.GetStaticMethod ("isKeyword", "(Ljava/lang/CharSequence;)Z");
			latestSupported_mid6 = clazz.GetStaticMethod ("latestSupported", "()Ljavax/lang/model/SourceVersion;");
		}
		
		protected SourceVersion (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		/// <summary>
		/// Wraps an existing Java SourceVersion reference, which is what the static methods below
		/// do with their results.
		/// </summary>
		public SourceVersion (global::Caffeine.Jni.JObject other) : base (other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		public static global::javax.lang.model.SourceVersion[] values ()
		{
			global::Caffeine.Jni.JObjectArray array = new global::Caffeine.Jni.JObjectArray (values_mid0.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
			return (global::javax.lang.model.SourceVersion[]) (object) array.Elements;
		}
		
		public static global::javax.lang.model.SourceVersion valueOf (global::java.lang.String @arg0)
		{
			return new global::javax.lang.model.SourceVersion (valueOf_mid1.CallObject ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 }));
		}
		
		public static global::javax.lang.model.SourceVersion latest ()
		{
			// latest and latestSupported are separate Java methods with the same descriptor shape.
			// Each result is wrapped in a new SourceVersion, so two calls give two distinct .NET
			// wrapper objects.
			return new global::javax.lang.model.SourceVersion (latest_mid2.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
		}
		
		public static bool isName (global::java.lang.CharSequence @arg0)
		{
			// The CharSequence is passed as is in the argument array, and Java decides the answer;
			// nothing is checked on the .NET side.
			return isName_mid3.CallBoolean ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 });
		}
		
		public static bool isIdentifier (global::java.lang.CharSequence @arg0)
		{
			return isIdentifier_mid4.CallBoolean ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 });
		}
		
		public static bool isKeyword (global::java.lang.CharSequence @arg0)
		{
			return isKeyword_mid5.CallBoolean ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 });
		}
		
		public static global::javax.lang.model.SourceVersion latestSupported ()
		{
			return new global::javax.lang.model.SourceVersion (latestSupported_mid6.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
		}

	} /* class SourceVersion */
	
}
#pragma warning restore 1591
