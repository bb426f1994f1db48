/*
 * Wraps java/lang/Error so Java errors can be created or held from C#. The static constructor
 * looks up four Java constructors. Each public C# constructor passes its arguments to the
 * constructor whose descriptor matches them; for example, (String, Throwable) goes to ctor1.
 */
using System;
using Caffeine.Jni;
namespace java.lang
{
    public class Error : Throwable
    {
        static Error() {
			clazz = JClass.ForName("java/lang/Error");
			ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor3 = clazz.GetConstructor("()V");
		}
		
		static JConstructor ctor0;
		static JConstructor ctor1;
		static JConstructor ctor2;
		static JConstructor ctor3;
		public Error (Throwable arg0) : base(ctor0, new object[]{arg0}) {}
		public Error (String arg0, Throwable arg1) : base(ctor1, new object[]{arg0, arg1}) {}
		public Error (String arg0) : base(ctor2, new object[]{arg0}) {}
		public Error () : base(ctor3, new object[]{}) {}
		/// <summary>
		/// Lets subclasses such as VirtualMachineError pass their own Java constructor up the
		/// chain.
		/// </summary>
		protected Error (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		public Error (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

    }
}
