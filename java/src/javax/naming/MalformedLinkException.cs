using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming {
	// Is raised during link resolution when a link encountered a name that is malformed or invalid for the naming system in witch it was defined
	public class MalformedLinkException : LinkException {

		/// <summary>
		/// This class keeps its own class and constructor handles, so the base LinkException
		/// constructors build this Java subclass and not a plain LinkException.
		/// </summary>
		static MalformedLinkException(){
			clazz = JClass.ForName("javax/naming/MalformedLinkException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("()V");
		}

		private readonly static JClass clazz;
		private readonly static JConstructor ctor0;
		private readonly static JConstructor ctor1;

		public MalformedLinkException(java.lang.String arg0) : base(ctor0, arg0) {}
		public MalformedLinkException() : base(ctor1) {}
		protected MalformedLinkException(JConstructor ctr, params object[] args) : base(ctr, args) { }
		/// <summary>
		/// Used when the Java side already holds the exception, so no new Java object is built.
		/// </summary>
		public MalformedLinkException(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz;}
		}
	}
}
