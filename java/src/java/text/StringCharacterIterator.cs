/*
 * Wraps a Java StringCharacterIterator so C# code can walk a string through JNI. One static
 * constructor resolves three constructors and thirteen methods by descriptor, and every member
 * then forwards through the handle bound to this instance. The iterator's position is held by the
 * Java object: first, last, next, previous and setIndex move it, and current and getIndex read it,
 * each as a separate call across the bridge. Char results arrive as JNI 16-bit chars, which map
 * directly to C# char.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.text
{
	public sealed class StringCharacterIterator : java.lang.Object, CharacterIterator, java.lang.Cloneable
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JConstructor ctor1;
		static readonly JConstructor ctor2;
		static readonly JMethod clone_mid0;
		static readonly JMethod next_mid1;
		static readonly JMethod previous_mid2;
		static readonly JMethod current_mid3;
		static readonly JMethod getIndex_mid4;
		static readonly JMethod last_mid5;
		static readonly JMethod first_mid6;
		static readonly JMethod setText_mid7;
		static readonly JMethod getBeginIndex_mid8;
		static readonly JMethod getEndIndex_mid9;
		static readonly JMethod setIndex_mid10;
		static readonly JMethod equals_mid11;
		static readonly JMethod hashCode_mid12;

		// Constructors ------------------------------------------------
		static StringCharacterIterator()
		{
			clazz = JClass.ForName("java/text/StringCharacterIterator");
			
			// (Ljava/lang/String;III)V takes a string and three ints. The Java constructor decides
			// what each int means, and the four-argument C# constructor passes them in the same
			// order.
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;III)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;I)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			clone_mid0 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
			next_mid1 = clazz.GetMethod("next", "()C");
			previous_mid2 = clazz.GetMethod("previous", "()C");
			current_mid3 = clazz.GetMethod("current", "()C");
			getIndex_mid4 = clazz.GetMethod("getIndex", "()I");
			last_mid5 = clazz.GetMethod("last", "()C");
			first_mid6 = clazz.GetMethod("first", "()C");
			setText_mid7 = clazz.GetMethod("setText", "(Ljava/lang/String;)V");
			getBeginIndex_mid8 = clazz.GetMethod("getBeginIndex", "()I");
			getEndIndex_mid9 = clazz.GetMethod("getEndIndex", "()I");
			setIndex_mid10 = clazz.GetMethod("setIndex", "(I)C");
			equals_mid11 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid12 = clazz.GetMethod("hashCode", "()I");
			
		}

		public StringCharacterIterator(java.lang.String arg0, int arg1, int arg2, int arg3) : base(ctor0, arg0, arg1, arg2, arg3)
		{
		}
		
		public StringCharacterIterator(java.lang.String arg0, int arg1) : base(ctor1, arg0, arg1)
		{
		}
		
		public StringCharacterIterator(java.lang.String arg0) : base(ctor2, arg0)
		{
		}
		
		protected StringCharacterIterator(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public StringCharacterIterator(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// The copy comes back as a plain java.lang.Object proxy, not as a StringCharacterIterator.
		/// A C# cast to StringCharacterIterator would therefore fail on it, because the proxy's
		/// runtime type is java.lang.Object.
		/// </summary>
		public java.lang.Object clone()
		{
			var __return = new java.lang.Object(clone_mid0.CallObject(this));
			return __return;

		}
		public char next()
		{
			var __return = next_mid1.CallChar(this);
			return __return;

		}
		public char previous()
		{
			var __return = previous_mid2.CallChar(this);
			return __return;

		}
		public char current()
		{
			var __return = current_mid3.CallChar(this);
			return __return;

		}
		public int getIndex()
		{
			var __return = getIndex_mid4.CallInt(this);
			return __return;

		}
		public char last()
		{
			var __return = last_mid5.CallChar(this);
			return __return;

		}
		public char first()
		{
			var __return = first_mid6.CallChar(this);
			return __return;

		}
		/// <summary>
		/// Replaces the text held by the Java object, so later reads work against the new string.
		/// </summary>
		public void setText(java.lang.String arg0)
		{
			setText_mid7.CallVoid(this, arg0);

		}
		public int getBeginIndex()
		{
			var __return = getBeginIndex_mid8.CallInt(this);
			return __return;

		}
		public int getEndIndex()
		{
			var __return = getEndIndex_mid9.CallInt(this);
			return __return;

		}
		/// <summary>
		/// Moves the Java-side position and returns the char found there, in one call.
		/// </summary>
		public char setIndex(int arg0)
		{
			var __return = setIndex_mid10.CallChar(this, arg0);
			return __return;

		}
		/// <summary>
		/// Declared override, so a call through a java.lang.Object reference still reaches the Java
		/// equals on this iterator. Equality is decided entirely on the Java side.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			var __return = equals_mid11.CallBoolean(this, arg0);
			return __return;

		}
		public override int hashCode()
		{
			var __return = hashCode_mid12.CallInt(this);
			return __return;

		}

	} /* End class StringCharacterIterator */

} /* End namespace java.text */
