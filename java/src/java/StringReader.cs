// Generated automatically from java.io.StringReader for sharpen
using System;
using Caffeine.Jni;
namespace java
{
	namespace io
	{
		public class StringReader : Reader
		{
			/// <summary>
			/// Java class handle, resolved once in the static constructor and exposed through the
			/// JClass property.
			/// </summary>
			static readonly JClass clazz;
			static readonly JConstructor ctor0;
			static readonly JMethod close_mid0, mark_mid1, reset_mid2, read_mid3, read_mid4, skip_mid5, markSupported_mid6, ready_mid7;
			/// <summary>
			/// Binds the string constructor and eight methods by descriptor, once, before the type
			/// is first used.
			/// </summary>
			static StringReader ()
			{
				clazz = JClass.ForName ("java/io/StringReader");
				ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
				close_mid0 = clazz.GetMethod ("close", "()V");
				mark_mid1 = clazz.GetMethod ("mark", "(I)V");
				reset_mid2 = clazz.GetMethod ("reset", "()V");
				read_mid3 = clazz.GetMethod ("read", "()I");
				read_mid4 = clazz.GetMethod ("read", "([CII)I");
				skip_mid5 = clazz.GetMethod ("skip", "(J)J");
				markSupported_mid6 = clazz.GetMethod ("markSupported", "()Z");
				ready_mid7 = clazz.GetMethod ("ready", "()Z");
			}
			/// <summary>
			/// Creates a Java StringReader over the given Java string, starting at its first
			/// character.
			/// </summary>
			public StringReader (java.lang.String arg0) : base (ctor0, arg0)
			{
			}
			protected StringReader (JConstructor ctr, params object[] args) : base (ctr, args)
			{
			}
			/// <summary>
			/// Wraps a Java reader reference that already exists.
			/// </summary>
			public StringReader (JObject other) : base (other)
			{
			}
			public static JClass JClass {
				get { return clazz; }
			}
			
			public override void close ()
			{
				close_mid0.CallVoid (this);
			}
			
			/// <summary>
			/// A later call to reset moves the read position back to where mark was called.
			/// </summary>
			public override void mark (int arg0)
			{
				mark_mid1.CallVoid (this, arg0);
			}
			
			public override void reset ()
			{
				reset_mid2.CallVoid (this);
			}
			
			/// <summary>
			/// Returns the next character as a value from 0 to 65535, or -1 once the string is used
			/// up.
			/// </summary>
			public override int read ()
			{
				var __ret = read_mid3.CallInt (this);
				return __ret;
			}
			
			/// <summary>
			/// Reads up to arg2 characters into arg0, starting at index arg1, and returns the
			/// number read, or -1 at the end of the string.
			/// </summary>
			public override int read (char[] arg0, int arg1, int arg2)
			{
				var __ret = read_mid4.CallInt (this, arg0, arg1, arg2);
				return __ret;
			}
			
			/// <summary>
			/// Returns the number of characters actually skipped, which is fewer than requested
			/// near the end of the string.
			/// </summary>
			public override long skip (long arg0)
			{
				var __ret = skip_mid5.CallLong (this, arg0);
				return __ret;
			}
			
			public override bool markSupported ()
			{
				var __ret = markSupported_mid6.CallBoolean (this);
				return __ret;
			}
			
			public override bool ready ()
			{
				var __ret = ready_mid7.CallBoolean (this);
				return __ret;
			}
		} // class StringReader
	} // namespace io
} // namespace java
