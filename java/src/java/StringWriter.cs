// Generated automatically from java.io.StringWriter for sharpen
using System;
using Caffeine.Jni;
namespace java
{
	namespace io
	{
		public class StringWriter : Writer
		{
			/// <summary>
			/// ctor0 is the no-argument constructor and ctor1 takes an initial buffer capacity.
			/// </summary>
			static readonly JClass clazz;
			static readonly JConstructor ctor0, ctor1;
			/// <summary>
			/// Several append ids name the same Java overload under different return-type
			/// descriptors. The overrides below use only the ones that return StringWriter.
			/// </summary>
			static readonly JMethod getBuffer_mid0, toString_mid1, append_mid2, append_mid3, append_mid4, append_mid5, append_mid6, append_mid7, append_mid8, append_mid9, append_mid10, write_mid11, write_mid12, write_mid13, write_mid14, close_mid15, flush_mid16;
			/// <summary>
			/// Binds both constructors and seventeen methods by descriptor, once, before the type
			/// is first used.
			/// </summary>
			static StringWriter ()
			{
				clazz = JClass.ForName ("java/io/StringWriter");
				ctor0 = clazz.GetConstructor ("()V");
				ctor1 = clazz.GetConstructor ("(I)V");
				getBuffer_mid0 = clazz.GetMethod ("getBuffer", "()Ljava/lang/StringBuffer;");
				toString_mid1 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
				append_mid2 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;II)Ljava/io/StringWriter;");
				append_mid3 = clazz.GetMethod ("append", "(C)Ljava/io/StringWriter;");
				append_mid4 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;)Ljava/io/Writer;");
				append_mid5 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;II)Ljava/io/Writer;");
				append_mid6 = clazz.GetMethod ("append", "(C)Ljava/io/Writer;");
				append_mid7 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
				append_mid8 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
				append_mid9 = clazz.GetMethod ("append", "(C)Ljava/lang/Appendable;");
				append_mid10 = clazz.GetMethod ("append", "(Ljava/lang/CharSequence;)Ljava/io/StringWriter;");
				write_mid11 = clazz.GetMethod ("write", "(Ljava/lang/String;II)V");
				write_mid12 = clazz.GetMethod ("write", "(Ljava/lang/String;)V");
				write_mid13 = clazz.GetMethod ("write", "([CII)V");
				write_mid14 = clazz.GetMethod ("write", "(I)V");
				close_mid15 = clazz.GetMethod ("close", "()V");
				flush_mid16 = clazz.GetMethod ("flush", "()V");
			}
			public StringWriter () : base (ctor0)
			{
			}
			/// <summary>
			/// arg0 is the initial buffer capacity, and Java throws if it is negative.
			/// </summary>
			public StringWriter (int arg0) : base (ctor1, arg0)
			{
			}
			protected StringWriter (JConstructor ctr, params object[] args) : base (ctr, args)
			{
			}
			public StringWriter (JObject other) : base (other)
			{
			}
			public static JClass JClass {
				get { return clazz; }
			}
			
			/// <summary>
			/// Java returns its internal buffer, so edits made through it show up in later toString
			/// calls.
			/// </summary>
			public virtual java.lang.StringBuffer getBuffer ()
			{
				var __ret = new java.lang.StringBuffer (getBuffer_mid0.CallObject (this));
				return __ret;
			}
			
			/// <summary>
			/// Wraps the returned Java string, which holds everything written so far.
			/// </summary>
			public override java.lang.String toString ()
			{
				var __ret = new java.lang.String (toString_mid1.CallObject (this));
				return __ret;
			}
			
			/// <summary>
			/// Appends the characters of arg0 from index arg1 up to, but not including, arg2:
			/// "hello", 1, 3 appends "el". The writer that Java returns is wrapped in a new C#
			/// StringWriter.
			/// </summary>
			public override java.lang.Appendable append (java.lang.CharSequence arg0, int arg1, int arg2)
			{
				var __ret = new StringWriter (append_mid2.CallObject (this, arg0, arg1, arg2));
				return __ret;
			}
			
			/// <summary>
			/// Uses the descriptor that returns StringWriter, so the result can be wrapped as one.
			/// </summary>
			public override java.lang.Appendable append (char arg0)
			{
				var __ret = new StringWriter (append_mid3.CallObject (this, arg0));
				return __ret;
			}
			
			/// <summary>
			/// Uses append_mid10, the CharSequence overload that returns StringWriter.
			/// </summary>
			public override java.lang.Appendable append (java.lang.CharSequence arg0)
			{
				var __ret = new StringWriter (append_mid10.CallObject (this, arg0));
				return __ret;
			}
			
			/// <summary>
			/// Here arg2 is a length, not an end index: "hello", 1, 3 writes "ell", whereas append
			/// with the same numbers adds "el".
			/// </summary>
			public override void write (java.lang.String arg0, int arg1, int arg2)
			{
				write_mid11.CallVoid (this, arg0, arg1, arg2);
			}
			
			public override void write (java.lang.String arg0)
			{
				write_mid12.CallVoid (this, arg0);
			}
			
			public override void write (char[] arg0, int arg1, int arg2)
			{
				write_mid13.CallVoid (this, arg0, arg1, arg2);
			}
			
			/// <summary>
			/// Writes one character taken from the low 16 bits of arg0.
			/// </summary>
			public override void write (int arg0)
			{
				write_mid14.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Closing a Java StringWriter has no effect, so later writes still go into the buffer.
			/// </summary>
			public override void close ()
			{
				close_mid15.CallVoid (this);
			}
			
			public override void flush ()
			{
				flush_mid16.CallVoid (this);
			}
		} // class StringWriter
	} // namespace io
} // namespace java
