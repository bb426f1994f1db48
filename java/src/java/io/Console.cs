/*
 * Wraps a Java console object reached through JNI, forwarding each call to the matching Java
 * method on the wrapped reference. The static constructor resolves the class and every method
 * handle once, before any instance is built or any static member is used. Each instance method
 * then calls one handle and wraps the returned reference in the managed proxy for its Java type,
 * so all reading, formatting and password prompting is done on the Java side.
 */
using System;

using Caffeine;
using Caffeine.Jni;
using java.lang;

namespace java.io
{
	public sealed class Console : java.lang.Object, java.io.Flushable
	{
		/// <summary>
		/// Handle for the Java class, shared by every instance and exposed through the JClass
		/// property.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JMethod format_mid0;
		private static readonly JMethod flush_mid1;
		private static readonly JMethod readLine_mid2;
		private static readonly JMethod readLine_mid3;
		private static readonly JMethod printf_mid4;
		private static readonly JMethod reader_mid5;
		private static readonly JMethod writer_mid6;
		private static readonly JMethod readPassword_mid7;
		private static readonly JMethod readPassword_mid8;

		static Console()
		{
			clazz = JClass.ForName("java/io/Console");
			// A descriptor names the Java parameter and return types; here a String and an Object
			// array go in and a Console comes out, which picks this exact overload.
			format_mid0 = clazz.GetMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/Console;");
			flush_mid1 = clazz.GetMethod("flush", "()V");
			readLine_mid2 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
			// Same method name as the handle above but a different descriptor, which is how the
			// two readLine overloads are told apart.
			readLine_mid3 = clazz.GetMethod("readLine", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/lang/String;");
			printf_mid4 = clazz.GetMethod("printf", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/Console;");
			reader_mid5 = clazz.GetMethod("reader", "()Ljava/io/Reader;");
			writer_mid6 = clazz.GetMethod("writer", "()Ljava/io/PrintWriter;");
			readPassword_mid7 = clazz.GetMethod("readPassword", "(Ljava/lang/String;[Ljava/lang/Object;)[C");
			readPassword_mid8 = clazz.GetMethod("readPassword", "()[C");
		}

		protected Console(JConstructor ctr, params object[] args) : base(ctr, args) {}
		public Console(JObject other) : base(other) {}

		public static JClass JClass { get { return clazz; } }

		public java.io.Console format(java.lang.String arg0, java.lang.Object[] arg1)
		{
			// The returned reference is wrapped in a new proxy on each call, so the caller gets a
			// new managed wrapper rather than this instance.
			Console ret = new Console(format_mid0.CallObject(this, arg0, arg1));
			return ret;
		}

		public void flush()
		{
			flush_mid1.CallVoid(this);
		}

		public java.lang.String readLine()
		{
			var obj = readLine_mid2.CallObject(this);
			// A null reference from Java, as at end of input, becomes a null managed string
			// instead of a wrapper around nothing.
			java.lang.String ret = obj == null ? null : new java.lang.String(obj);
			return ret;
		}

		public java.lang.String readLine(java.lang.String arg0, java.lang.Object[] arg1)
		{
			var obj = readLine_mid3.CallObject(this, arg0, arg1);
			java.lang.String ret = obj == null ? null : new java.lang.String(obj);
			return ret;
		}

		public java.io.Console printf(java.lang.String arg0, java.lang.Object[] arg1)
		{
			Console ret = new Console(printf_mid4.CallObject(this, arg0, arg1));
			return ret;
		}

		public java.io.Reader reader()
		{
			// The returned Reader is wrapped in ReaderJNIImpl, and the PrintWriter below in
			// PrintWriter, so callers get a proxy of the declared Java type.
			ReaderJNIImpl ret = new ReaderJNIImpl(reader_mid5.CallObject(this));
			return ret;
		}

		public java.io.PrintWriter writer()
		{
			PrintWriter ret = new PrintWriter(writer_mid6.CallObject(this));
			return ret;
		}

		public char[] readPassword(java.lang.String arg0, java.lang.Object[] arg1)
		{
			// The "[C" at the end of the descriptor means a Java char array; it is wrapped in
			// JCharArray and its Elements are cast to a managed char array.
			var ret = new JCharArray(readPassword_mid7.CallObject(this, arg0, arg1));
			return (char[]) ret.Elements;
		}

		public char[] readPassword()
		{
			var ret = new JCharArray(readPassword_mid8.CallObject(this));
			return (char[]) ret.Elements;
		}
	}
}
