/*
 * Wraps the Java class javax.transaction.InvalidTransactionException as a RemoteException
 * subclass; the public constructors pick the matching JNI constructor by descriptor, and the
 * JObject overload passes an existing object reference to the base.
 */
using Caffeine;
using System.Runtime.CompilerServices;
using Caffeine.Jni;

namespace javax.transaction
{
	public class InvalidTransactionException : java.rmi.RemoteException
	{
		static readonly JClass clazz = JClass.ForName( "javax/transaction/InvalidTransactionException" );

		static readonly JConstructor ctor0 = clazz.GetConstructor( "()V" );
		static readonly JConstructor ctor1 = clazz.GetConstructor( "(Ljava/lang/String;)V" );

		public InvalidTransactionException() : base( ctor0 ) { }

		public InvalidTransactionException( java.lang.String arg0 ) : base( ctor1, arg0 ) { }

		/// <summary>
		/// Lets a subclass pass its own constructor handle and arguments up the chain instead of
		/// this class's handles.
		/// </summary>
		protected InvalidTransactionException( JConstructor ctr, params object[] args ) : base( ctr, args ) { }

		public InvalidTransactionException( JObject other ) : base( other ) { }

		public static JClass JClass { get { return clazz; } }
	}
}
