/*
 * Wraps java/lang/InternalError, the concrete class at the end of the Error and
 * VirtualMachineError chain. It looks up the no-argument constructor and the message constructor
 * once.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
    public class InternalError : VirtualMachineError
    {
        static InternalError() {
			clazz = JClass.ForName("java/lang/InternalError");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
		
		static JConstructor ctor0;
		static JConstructor ctor1;
		public InternalError () : base(ctor0, new object[]{}) {}
		public InternalError (String arg0) : base(ctor1, new object[]{arg0}) {}
		protected InternalError (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		/// <summary>
		/// Wraps an existing Java InternalError reference without running a Java constructor.
		/// </summary>
		public InternalError (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

    }
}
