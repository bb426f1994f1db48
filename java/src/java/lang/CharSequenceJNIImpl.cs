/*
 * Wraps any Java object seen only through the CharSequence interface, calling each method by a
 * handle resolved on the interface class itself. Because the handles come from the interface, the
 * calls reach whatever concrete class the Java object has. subSequence wraps its result in this
 * same type, so chained calls stay on the JNI side.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.lang
{
	public sealed class CharSequenceJNIImpl : java.lang.Object, java.lang.CharSequence
	{
		private static readonly JClass clazz;
		private static readonly JMethod toString_mid0;
		private static readonly JMethod charAt_mid1;
		private static readonly JMethod length_mid2;
		private static readonly JMethod subSequence_mid3;

		static CharSequenceJNIImpl()
		{
			clazz = JClass.ForName("java/lang/CharSequence");
			toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			// "(I)C" takes an int index and returns a Java char, which CallChar reads back.
			charAt_mid1 = clazz.GetMethod("charAt", "(I)C");
			length_mid2 = clazz.GetMethod("length", "()I");
			subSequence_mid3 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
		}

		public CharSequenceJNIImpl(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.lang.String toString()
		{
			java.lang.String ret = new java.lang.String(toString_mid0.CallObject(this));
			return ret;
		}

		public Char charAt(int arg0)
		{
			var ret = charAt_mid1.CallChar(this, arg0);
			return ret;
		}

		public int length()
		{
			var ret = length_mid2.CallInt(this);
			return ret;
		}

		public java.lang.CharSequence subSequence(int arg0, int arg1)
		{
			// The result is wrapped again in CharSequenceJNIImpl, since only its interface is
			// known here.
			CharSequenceJNIImpl ret = new CharSequenceJNIImpl(subSequence_mid3.CallObject(this, arg0, arg1));
			return ret;
		}
	}
}
