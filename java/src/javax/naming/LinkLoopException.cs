/*
 * Lets .NET code create or wrap Java LinkLoopException objects. The static constructor looks up
 * the Java class and its two constructor handles once, and each public constructor passes the
 * matching handle and arguments down to LinkException.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming {
	// Is raised during link resolution when the provider detects a loop in the link resolution process
	public class LinkLoopException : LinkException {

		static LinkLoopException(){
			clazz = JClass.ForName("javax/naming/LinkLoopException");
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("()V");
		}

		private readonly static JClass clazz;
		private readonly static JConstructor ctor0;
		private readonly static JConstructor ctor1;

		public LinkLoopException(java.lang.String arg0) : base(ctor0, arg0) {}
		public LinkLoopException() : base(ctor1) {}
		protected LinkLoopException(JConstructor ctr, params object[] args) : base(ctr, args) { }
		/// <summary>
		/// Wraps a Java object that already exists instead of calling a Java constructor.
		/// </summary>
		public LinkLoopException(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz;}
		}
	}
}
