/*
 * Abstract wrapper for java/lang/VirtualMachineError, which sits between Error and InternalError.
 * It looks up the no-argument and String constructors and forwards its own constructors to them.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
    public abstract class VirtualMachineError : Error
    {
        static VirtualMachineError() {
			clazz = JClass.ForName("java/lang/VirtualMachineError");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
		}
		
		static JConstructor ctor0;
		static JConstructor ctor1;
		public VirtualMachineError () : base(ctor0, new object[]{}) {}
		public VirtualMachineError (String arg0) : base(ctor1, new object[]{arg0}) {}
		/// <summary>
		/// InternalError uses this to reach its own Java constructor instead of the constructor of
		/// this abstract class.
		/// </summary>
		protected VirtualMachineError (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		public VirtualMachineError (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

    }
}
