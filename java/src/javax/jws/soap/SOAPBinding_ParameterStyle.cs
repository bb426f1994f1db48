/*
 * Wraps the Java enum SOAPBinding.ParameterStyle. The static constructor resolves its class and
 * the two static methods every Java enum has, values and valueOf. The .NET statics call them with
 * no receiver and wrap what comes back.
 */
using System;


#pragma warning disable 1591

namespace javax.jws.soap
{
	public sealed class SOAPBinding_ParameterStyle : global::java.lang.Enum
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod values_mid0;
		private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;

		static SOAPBinding_ParameterStyle()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/jws/soap/SOAPBinding$ParameterStyle");
			values_mid0 = clazz.GetStaticMethod ("values", "()[Ljavax/jws/soap/SOAPBinding$ParameterStyle;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Ljavax/jws/soap/SOAPBinding$ParameterStyle;");
		}
		
		protected SOAPBinding_ParameterStyle (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public SOAPBinding_ParameterStyle (global::Caffeine.Jni.JObject other) : base (other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		public static global::javax.jws.soap.SOAPBinding_ParameterStyle[] values ()
		{
			// The Java array returned by values is wrapped in JObjectArray, and its Elements are
			// cast to the typed array through object, so the cast compiles whatever type Elements
			// is declared as.
			global::Caffeine.Jni.JObjectArray array = new global::Caffeine.Jni.JObjectArray (values_mid0.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
			return (global::javax.jws.soap.SOAPBinding_ParameterStyle[]) (object) array.Elements;
		}
		
		public static global::javax.jws.soap.SOAPBinding_ParameterStyle valueOf (global::java.lang.String @arg0)
		{
			// Java valueOf matches the name, and the constant it finds is wrapped in a new
			// instance.
			return new global::javax.jws.soap.SOAPBinding_ParameterStyle (valueOf_mid1.CallObject ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 }));
		}

	} /* class SOAPBinding_ParameterStyle */
	
}
#pragma warning restore 1591
