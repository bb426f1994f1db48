using System;
using Caffeine.Jni;

namespace org.w3c.dom
{
    /// <summary>
    /// Managed mirror of the Java DOMException; it carries a short error code chosen from the
    /// constants below along with a message string.
    /// </summary>
    public class DOMException : java.lang.RuntimeException
    {
        private static readonly JClass clazz;


		/// <summary>
		/// Codes 1 to 17 mirror the Java values and must stay in step with them, since they are
		/// passed across the bridge as a Java short.
		/// </summary>
		public static readonly Int16 INDEX_SIZE_ERR = 1;
		public static readonly Int16 DOMSTRING_SIZE_ERR = 2;
		public static readonly Int16 HIERARCHY_REQUEST_ERR = 3;
		public static readonly Int16 WRONG_DOCUMENT_ERR = 4;
		public static readonly Int16 INVALID_CHARACTER_ERR = 5;
		public static readonly Int16 NO_DATA_ALLOWED_ERR = 6;
		public static readonly Int16 NO_MODIFICATION_ALLOWED_ERR = 7;
		public static readonly Int16 NOT_FOUND_ERR = 8;
		public static readonly Int16 NOT_SUPPORTED_ERR = 9;
		public static readonly Int16 INUSE_ATTRIBUTE_ERR = 10;
		public static readonly Int16 INVALID_STATE_ERR = 11;
		public static readonly Int16 SYNTAX_ERR = 12;
		public static readonly Int16 INVALID_MODIFICATION_ERR = 13;
		public static readonly Int16 NAMESPACE_ERR = 14;
		public static readonly Int16 INVALID_ACCESS_ERR = 15;

		/// <summary>
		/// Codes 16 and 17 follow a gap in the source layout but carry on the same numbering; zero
		/// is not used as a code.
		/// </summary>
		public static readonly Int16 VALIDATION_ERR = 16;
		public static readonly Int16 TYPE_MISMATCH_ERR = 17;

		/// The named constructor of the type.
		private static readonly JConstructor ctor0;

/// JNI native constructor taking the raw JNI object, only used internally by JNI.
protected DOMException(JConstructor ctr, params Object[] args) : base(ctr, args){}
		/// Creates a new instance of the org.w3c.dom.DOMException.
		public DOMException(Int16 arg0, java.lang.String arg1) : 
			base(ctor0, arg0, arg1) {}
/// Copy constructor. Calls the copy constructor of the base type.
public DOMException(JObject other) : base(other){}

		/// The Java type the class represents.
		public static JClass JClass {
			get { return clazz; }
		}
		
		/// <summary>
		/// Runs once before first use; if the class or constructor lookup fails, the type cannot be
		/// used at all.
		/// </summary>
		static DOMException() {
			clazz = JClass.ForName("org/w3c/dom/DOMException");
			// The signature takes a short and a String and returns void, which matches the public
			// constructor's Int16 and String arguments in that order.
			ctor0 = clazz.GetConstructor("(SLjava/lang/String;)V");
			
		}

    }
}
