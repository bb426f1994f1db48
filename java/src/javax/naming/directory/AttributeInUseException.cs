/*
 * Wraps the Java AttributeInUseException, a NamingException subclass. The static constructor looks
 * up the class along with its message constructor and its no-argument constructor. Each public
 * constructor hands the matching handle and its arguments to the base wrapper.
 */
using System;


#pragma warning disable 1591

namespace javax.naming.directory
{
	public class AttributeInUseException : global::javax.naming.NamingException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JConstructor ctor1;

		static AttributeInUseException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/naming/directory/AttributeInUseException");
			ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor ("()V");
		}
		
		/// <summary>
		/// The message string is passed as the single argument for ctor0's "(Ljava/lang/String;)V"
		/// descriptor.
		/// </summary>
		public AttributeInUseException (global::java.lang.String @arg0) : base (ctor0, new object[] { @arg0 }) {}
		
		public AttributeInUseException () : base (ctor1, new object[0]) {}

		protected AttributeInUseException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		public AttributeInUseException (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

	} /* class AttributeInUseException */
}

#pragma warning restore 1591
