/*
 * Exposes the Java class javax.naming.directory.SchemaViolationException to C#, with each
 * constructor forwarding a cached JNI constructor handle and its arguments to the NamingException
 * base.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.naming.directory
{
	public class SchemaViolationException : NamingException
	{
		static readonly JClass clazz = JClass.ForName( "javax/naming/directory/SchemaViolationException" );

		/// <summary>
		/// Both handles are built from clazz, so they must stay below it; static initializers run
		/// in textual order and would otherwise see null.
		/// </summary>
		static readonly JConstructor ctor0 = clazz.GetConstructor( "()V" );
		static readonly JConstructor ctor1 = clazz.GetConstructor( "(Ljava/lang/String;)V" );

		public SchemaViolationException() : base( ctor0 ) { }

		public SchemaViolationException( java.lang.String arg0 ) : base( ctor1, arg0 ) { }

		protected SchemaViolationException( JConstructor ctr, params object[] args ) : base( ctr, args ) { }

		public SchemaViolationException( JObject other ) : base( other ) { }

		public static JClass JClass { get { return clazz; } }
	}
}
