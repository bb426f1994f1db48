/*
 * Exposes a Java SQL syntax exception class to C# by looking up the Java class and each of its
 * eight constructors once, in the static constructor, by JNI descriptor. Each public C#
 * constructor picks the matching constructor handle and hands it, with its arguments, to the base
 * class, which builds the Java object. The JObject constructor instead wraps a Java instance that
 * already exists.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace java.sql
{
	public class SQLSyntaxErrorException : SQLNonTransientException
	{
		static readonly JClass clazz;
		static readonly JConstructor ctor0;
		static readonly JConstructor ctor1;
		static readonly JConstructor ctor2;
		static readonly JConstructor ctor3;
		static readonly JConstructor ctor4;
		static readonly JConstructor ctor5;
		static readonly JConstructor ctor6;
		static readonly JConstructor ctor7;

		// Constructors ------------------------------------------------
		static SQLSyntaxErrorException()
		{
			// The class is found by its slash-separated JNI name. If this lookup or any
			// constructor lookup below throws, C# wraps the error in a
			// TypeInitializationException, and the type cannot be used after that.
			clazz = JClass.ForName("java/sql/SQLSyntaxErrorException");
			
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
			ctor4 = clazz.GetConstructor("()V");
			ctor5 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor6 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
			ctor7 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
			
		}

		public SQLSyntaxErrorException(java.lang.Throwable arg0) : base(ctor0, arg0)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : base(ctor2, arg0, arg1, arg2)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : base(ctor3, arg0, arg1, arg2, arg3)
		{
		}
		
		public SQLSyntaxErrorException() : base(ctor4)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0) : base(ctor5, arg0)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0, java.lang.String arg1) : base(ctor6, arg0, arg1)
		{
		}
		
		public SQLSyntaxErrorException(java.lang.String arg0, java.lang.String arg1, int arg2) : base(ctor7, arg0, arg1, arg2)
		{
		}
		
		/// <summary>
		/// Lets subclasses pass their own constructor handle and arguments straight through to the
		/// base.
		/// </summary>
		protected SQLSyntaxErrorException(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		
		public SQLSyntaxErrorException(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}

	} /* End class SQLSyntaxErrorException */

} /* End namespace java.sql */
