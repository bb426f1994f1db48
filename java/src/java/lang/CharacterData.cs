/*
 * Mirrors java/lang/CharacterData and its subclass CharacterDataLatin1 as a C# hierarchy. Each
 * caches its own class handle in a static field and declares no methods.
 */
using System;
using Caffeine.Jni;
using java.lang;

namespace java.lang { 
	public abstract class CharacterData : global::java.lang.Object
	{
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/CharacterData");
		
		protected CharacterData(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		public CharacterData(global::Caffeine.Jni.JObject other) : base(other) {}
		
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
	}

	internal class CharacterDataLatin1 : java.lang.CharacterData
	{
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/CharacterDataLatin1");
		
		protected CharacterDataLatin1(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		public CharacterDataLatin1(global::Caffeine.Jni.JObject other) : base(other) {}
		
		/// <summary>
		/// This property hides the inherited one, so CharacterDataLatin1.JClass returns the
		/// subclass handle while CharacterData.JClass returns the base one.
		/// </summary>
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
	}
}
