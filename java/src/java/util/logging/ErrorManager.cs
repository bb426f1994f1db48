/*
 * Exposes the Java logging ErrorManager to C# through JNI. The static constructor sets six
 * failure-code constants and resolves the class, its no-argument constructor and its error method.
 * error forwards its message, exception and code to the Java method.
 */
using Caffeine.Jni;

namespace java.util.logging{

	//
	// Public Class ErrorManager : java.lang.Object, 
	//
	public class ErrorManager : java.lang.Object{

 		// class static variables
		public static readonly   int GENERIC_FAILURE;
		public static readonly   int WRITE_FAILURE;
		public static readonly   int FLUSH_FAILURE;
		public static readonly   int CLOSE_FAILURE;
		public static readonly   int OPEN_FAILURE;
		public static readonly   int FORMAT_FAILURE;

		// Class and Method Ids
		private static readonly JClass clazz;

		private static readonly JConstructor ctor0;

		private static readonly JMethod error_mid0;


		/// <summary>
		/// The codes 0 to 5 are stored here. A code passed to error reaches Java unchanged.
		/// </summary>
		static ErrorManager(){
			GENERIC_FAILURE = 0;
			WRITE_FAILURE = 1;
			FLUSH_FAILURE = 2;
			CLOSE_FAILURE = 3;
			OPEN_FAILURE = 4;
			FORMAT_FAILURE = 5;
			clazz = JClass.ForName("java/util/logging/ErrorManager");
			ctor0 = clazz.GetConstructor("()V");
			error_mid0 = clazz.GetMethod("error", "(Ljava/lang/String;Ljava/lang/Exception;I)V");
		}

		/// <summary>
		/// Creates a new Java ErrorManager through the no-argument constructor handle.
		/// </summary>
		public ErrorManager() : base( ctor0

			 ){
		}
		// Subclasses should use this constructor.

		protected ErrorManager(JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public ErrorManager(JObject other) : base(other){
		}

		public static JClass JClass{
			get{
				return clazz;
			}
		}

//Method: 0
		public virtual void error(java.lang.String arg0, java.lang.Exception arg1, int arg2){
			error_mid0.CallVoid(this
					, arg0
					, arg1
					, arg2
				);
		}
	}
}
