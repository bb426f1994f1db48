/*
 * Wraps the Java enum SOAPBinding.Use, as returned by SOAPBindingJNIImpl.use. The class and its
 * static values and valueOf methods are looked up once, before the type is first used.
 */
using System;


#pragma warning disable 1591

namespace javax.jws.soap
{
	public sealed class SOAPBinding_Use : global::java.lang.Enum
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod values_mid0;
		private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;

		static SOAPBinding_Use()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/jws/soap/SOAPBinding$Use");
			// Static methods are fetched with GetStaticMethod, and their descriptors name the
			// nested enum with a dollar sign, SOAPBinding$Use.
			values_mid0 = clazz.GetStaticMethod ("values", "()[Ljavax/jws/soap/SOAPBinding$Use;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Ljavax/jws/soap/SOAPBinding$Use;");
		}
		
		protected SOAPBinding_Use (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public SOAPBinding_Use (global::Caffeine.Jni.JObject other) : base (other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		public static global::javax.jws.soap.SOAPBinding_Use[] values ()
		{
			// The Java array comes back wrapped in a JObjectArray, and its Elements become the
			// typed result array.
			global::Caffeine.Jni.JObjectArray array = new global::Caffeine.Jni.JObjectArray (values_mid0.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
			return (global::javax.jws.soap.SOAPBinding_Use[]) (object) array.Elements;
		}
		
		public static global::javax.jws.soap.SOAPBinding_Use valueOf (global::java.lang.String @arg0)
		{
			// Whatever reference valueOf returns is wrapped in a new SOAPBinding_Use.
			return new global::javax.jws.soap.SOAPBinding_Use (valueOf_mid1.CallObject ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 }));
		}

	} /* class SOAPBinding_Use */
	
}
#pragma warning restore 1591
