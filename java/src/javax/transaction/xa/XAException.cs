/*
 * Mirrors the Java class javax.transaction.xa.XAException. Three constructors pick a JNI
 * constructor by descriptor: no arguments, a String message, or an int code. Static fields carry
 * the XA result codes as C# integers.
 */
using Caffeine;
using Caffeine.Jni;
using System;
using System.Runtime.CompilerServices;

namespace javax.transaction.xa
{
	public class XAException : java.lang.Exception
	{
		static readonly JClass clazz = JClass.ForName( "javax/transaction/xa/XAException" );

		static readonly JConstructor ctor0 = clazz.GetConstructor( "()V" );
		static readonly JConstructor ctor1 = clazz.GetConstructor( "(Ljava/lang/String;)V" );
		static readonly JConstructor ctor2 = clazz.GetConstructor( "(I)V" );

		public XAException() : base( ctor0 ) { }

		public XAException( java.lang.String arg0 ) : base( ctor1, arg0 ) { }

		/// <summary>
		/// Selects the "(I)V" constructor, so the int goes to Java as the error code, for example
		/// XAER_NOTA (-4).
		/// </summary>
		public XAException( int arg0 ) : base( ctor2, arg0 ) { }

		protected XAException( JConstructor ctr, params object[] args ) : base( ctr, args ) { }

		public XAException( JObject other ) : base( other ) { }

		public static JClass JClass { get { return clazz; } }

		/// <summary>
		/// XA_RBBASE and XA_RBEND bound the rollback codes. Both ends equal real codes (100 is
		/// XA_RBROLLBACK, 107 is XA_RBTRANSIENT), so a value v is a rollback code when 100 &lt;= v
		/// &lt;= 107.
		/// </summary>
		public static readonly int XA_RBBASE = 100;

		public static readonly int XA_RBROLLBACK = 100;

		public static readonly int XA_RBCOMMFAIL = 101;

		public static readonly int XA_RBDEADLOCK = 102;

		public static readonly int XA_RBINTEGRITY = 103;

		public static readonly int XA_RBOTHER = 104;

		public static readonly int XA_RBPROTO = 105;

		public static readonly int XA_RBTIMEOUT = 106;

		public static readonly int XA_RBTRANSIENT = 107;

		public static readonly int XA_RBEND = 107;

		public static readonly int XA_NOMIGRATE = 9;

		public static readonly int XA_HEURHAZ = 8;

		public static readonly int XA_HEURCOM = 7;

		public static readonly int XA_HEURRB = 6;

		public static readonly int XA_HEURMIX = 5;

		public static readonly int XA_RETRY = 4;

		public static readonly int XA_RDONLY = 3;

		/// <summary>
		/// These fields are static readonly, not const, so they cannot be used as switch case
		/// labels and must be compared with if tests.
		/// </summary>
		public static readonly int XAER_ASYNC = -2;

		public static readonly int XAER_RMERR = -3;

		public static readonly int XAER_NOTA = -4;

		public static readonly int XAER_INVAL = -5;

		public static readonly int XAER_PROTO = -6;

		public static readonly int XAER_RMFAIL = -7;

		public static readonly int XAER_DUPID = -8;

		public static readonly int XAER_OUTSIDE = -9;
	}
}
