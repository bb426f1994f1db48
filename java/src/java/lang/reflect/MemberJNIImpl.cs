/*
 * Gives C# callers the Java reflection Member interface on any Java object that implements it. The
 * class handle is the interface java/lang/reflect/Member, four method IDs are resolved once from
 * it, and each C# method invokes one of them on the wrapped object. String and Class results are
 * wrapped in new C# objects.
 */
using System;
using Caffeine.Jni;

namespace java.lang.reflect {
	public sealed class MemberJNIImpl : Object, Member {
		private static readonly JClass clazz;
		
		/// <summary>
		/// Set to 0 in the static constructor and DECLARED to 1, the values of Java's Member.PUBLIC
		/// and Member.DECLARED; they are static readonly, not const.
		/// </summary>
		public static readonly int PUBLIC;
		
		public static readonly int DECLARED;
		
		private static readonly JMethod getModifiers_mid0;
		private static readonly JMethod getName_mid1;
		private static readonly JMethod getDeclaringClass_mid2;
		private static readonly JMethod isSynthetic_mid3;
		
		static MemberJNIImpl () {
			PUBLIC = 0;
			DECLARED = 1;
			clazz = JClass.ForName ("java/lang/reflect/Member");
			getModifiers_mid0 = clazz.GetMethod ("getModifiers", "()I");
			getName_mid1 = clazz.GetMethod ("getName", "()Ljava/lang/String;");
			getDeclaringClass_mid2 = clazz.GetMethod ("getDeclaringClass", "()Ljava/lang/Class;");
			isSynthetic_mid3 = clazz.GetMethod ("isSynthetic", "()Z");
		}
		
		public MemberJNIImpl (JObject other) : base (other) {}

		public static JClass JClass { get => clazz; }

		public int getModifiers () => getModifiers_mid0.CallInt ((JObject) this);
		
		/// <summary>
		/// Each call wraps the returned name in a new C# String.
		/// </summary>
		public String getName () => new String (getName_mid1.CallObject ((JObject) this));
		
		public Class getDeclaringClass () => new Class (getDeclaringClass_mid2.CallObject ((JObject) this));
		
		public bool isSynthetic () => isSynthetic_mid3.CallBoolean ((JObject) this);
	}
}
