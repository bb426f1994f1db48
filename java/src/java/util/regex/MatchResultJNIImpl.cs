/*
 * Exposes a Java MatchResult object through the .NET MatchResult interface. The static constructor
 * looks up the interface's class and seven method handles by JNI descriptor. Each instance method
 * invokes one handle on the wrapped Java object and converts the result, wrapping strings in
 * java.lang.String and returning ints directly. Instances are only made from an existing Java
 * reference.
 */
using System;


#pragma warning disable 1591

namespace java.util.regex
{
	public sealed class MatchResultJNIImpl : global::java.lang.Object, global::java.util.regex.MatchResult
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod group_mid0;
		private static readonly global::Caffeine.Jni.JMethod group_mid1;
		private static readonly global::Caffeine.Jni.JMethod start_mid2;
		private static readonly global::Caffeine.Jni.JMethod start_mid3;
		private static readonly global::Caffeine.Jni.JMethod end_mid4;
		private static readonly global::Caffeine.Jni.JMethod end_mid5;
		private static readonly global::Caffeine.Jni.JMethod groupCount_mid6;

		static MatchResultJNIImpl()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("java/util/regex/MatchResult");
			group_mid0 = clazz.GetMethod ("group", "()Ljava/lang/String;");
			// The group overloads differ only by descriptor: "(I)Ljava/lang/String;" takes an int
			// group index and returns a String, while "()Ljava/lang/String;" takes nothing.
			group_mid1 = clazz.GetMethod ("group", "(I)Ljava/lang/String;");
			start_mid2 = clazz.GetMethod ("start", "(I)I");
			start_mid3 = clazz.GetMethod ("start", "()I");
			end_mid4 = clazz.GetMethod ("end", "(I)I");
			end_mid5 = clazz.GetMethod ("end", "()I");
			groupCount_mid6 = clazz.GetMethod ("groupCount", "()I");
		}
		
		public MatchResultJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public global::java.lang.String group ()
		{
			return new global::java.lang.String (group_mid0.CallObject (this, new object[0]));
		}
		
		public global::java.lang.String group (int @arg0)
		{
			// A null Java result is passed through as null instead of being wrapped.
			var result = group_mid1.CallObject (this, new object[] { @arg0 });
			return result == null ? null : new global::java.lang.String (result);
		}
		
		public int start (int @arg0)
		{
			// The int index is boxed into the argument array, and the Java int result is returned
			// unchanged.
			return start_mid2.CallInt (this, new object[] { @arg0 });
		}
		
		public int start ()
		{
			return start_mid3.CallInt (this, new object[0]);
		}
		
		public int end (int @arg0)
		{
			return end_mid4.CallInt (this, new object[] { @arg0 });
		}
		
		public int end ()
		{
			return end_mid5.CallInt (this, new object[0]);
		}
		
		public int groupCount ()
		{
			return groupCount_mid6.CallInt (this, new object[0]);
		}

	} /* class MatchResult */
}

#pragma warning restore 1591
