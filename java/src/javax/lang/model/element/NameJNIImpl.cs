/*
 * Wraps an existing Java object that implements javax.lang.model.element.Name, which is also a
 * CharSequence. The static constructor looks up equals, hashCode, contentEquals and the
 * CharSequence methods on the Name interface. Each C# method calls the Java method on the wrapped
 * object. Primitive results (bool, int, char) come back directly through the typed Call methods.
 * Object results are wrapped: toString in java.lang.String and subSequence in CharSequenceJNIImpl.
 */
using System;
using Caffeine.Jni;
namespace javax.lang.model.element
{
    public sealed class NameJNIImpl : java.lang.Object, Name, java.lang.CharSequence
    {
        static NameJNIImpl() {
			clazz = JClass.ForName("javax/lang/model/element/Name");
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid1 = clazz.GetMethod("hashCode", "()I");
			contentEquals_mid2 = clazz.GetMethod("contentEquals", "(Ljava/lang/CharSequence;)Z");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			charAt_mid4 = clazz.GetMethod("charAt", "(I)C");
			length_mid5 = clazz.GetMethod("length", "()I");
			subSequence_mid6 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
		}
		
		public NameJNIImpl (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}
		
		static JMethod equals_mid0;
		public bool equals (java.lang.Object arg0)
		{
			JMethod m = equals_mid0;
			NameJNIImpl t = this;
			bool __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = m.CallBoolean ((Caffeine.Jni.JObject)t, jargs);
			return __return;
		}

		static JMethod hashCode_mid1;
		public int hashCode ()
		{
			int __return = hashCode_mid1.CallInt ((Caffeine.Jni.JObject)this);
			return __return;
		}

		static JMethod contentEquals_mid2;
		/// <summary>
		/// contentEquals compares the characters with any CharSequence, while equals takes a
		/// java.lang.Object. Both send the argument as the only element of the array.
		/// </summary>
		public bool contentEquals (java.lang.CharSequence arg0)
		{
			JMethod m = contentEquals_mid2;
			NameJNIImpl t = this;
			bool __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = m.CallBoolean ((Caffeine.Jni.JObject)t, jargs);
			return __return;
		}

		static JMethod toString_mid3;
		public java.lang.String toString ()
		{
			java.lang.String __return = new java.lang.String (
					toString_mid3.CallObject ((Caffeine.Jni.JObject)this));
			return __return;
		}

		static JMethod charAt_mid4;
		/// <summary>
		/// No range check is made here; the boxed index reaches the Java method unchanged.
		/// </summary>
		public char charAt (int arg0)
		{
			JMethod m = charAt_mid4;
			NameJNIImpl t = this;
			char __return;
			object[] jargs = new object[1];
			jargs [0] = arg0;
			__return = m.CallChar ((Caffeine.Jni.JObject)t, jargs);
			return __return;
		}

		static JMethod length_mid5;
		public int length ()
		{
			int __return = length_mid5.CallInt ((Caffeine.Jni.JObject)this);
			return __return;
		}

		static JMethod subSequence_mid6;
		/// <summary>
		/// The start and end indices are sent in that order. For example, (0, 3) asks Java for the
		/// first three chars, because the end index is exclusive.
		/// </summary>
		public java.lang.CharSequence subSequence (int arg0, int arg1)
		{
			JMethod m = subSequence_mid6;
			NameJNIImpl t = this;
			java.lang.CharSequenceJNIImpl __return;
			object[] jargs = new object[2];
			jargs [0] = arg0;
			jargs [1] = arg1;
			__return = new java.lang.CharSequenceJNIImpl (m.CallObject ((Caffeine.Jni.JObject)t, jargs));
			return __return;
		}

    }
}
