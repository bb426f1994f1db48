/*
 * Mirrors the Java DOM Load and Save exception. The public constructor builds a new Java
 * LSException from an error code and a message, while the JObject constructor wraps one that
 * already exists.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
	public class LSException : global::java.lang.RuntimeException {
		private static JConstructor ctor0;
		static LSException() {
			clazz = JClass.ForName("org/w3c/dom/ls/LSException");
			PARSE_ERR = 81;
			SERIALIZE_ERR = 82;
			ctor0 = clazz.GetConstructor("(SLjava/lang/String;)V");
		}

		/// <summary>
		/// ctor0 is already set when this runs, because C# executes the static constructor before
		/// any instance constructor.
		/// </summary>
		public LSException(short arg0, global::java.lang.String arg1) : base(ctor0, new object[]{ arg0, arg1 }) { }
		protected LSException(JConstructor ctr, params object[] args) : base(ctr, args) { }
		public LSException(JObject other) : base(other) { }
		private static readonly Caffeine.Jni.JClass clazz;
		public static JClass JClass {
			get {
				return clazz;
			}
		}

		public static readonly short PARSE_ERR;

		public static readonly short SERIALIZE_ERR;
	}
}
