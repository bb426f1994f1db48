/*
 * Wraps the Java enum SOAPBinding.Style, the type that SOAPBindingJNIImpl.style returns. The
 * static methods values and valueOf are resolved once in the static constructor and called on the
 * class with a null JObject receiver.
 */
using System;


#pragma warning disable 1591

namespace javax.jws.soap
{
	public sealed class SOAPBinding_Style : global::java.lang.Enum
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod values_mid0;
		private static readonly global::Caffeine.Jni.JMethod valueOf_mid1;

		static SOAPBinding_Style()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/jws/soap/SOAPBinding$Style");
			values_mid0 = clazz.GetStaticMethod ("values", "()[Ljavax/jws/soap/SOAPBinding$Style;");
			valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Ljavax/jws/soap/SOAPBinding$Style;");
		}
		
		protected SOAPBinding_Style (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public SOAPBinding_Style (global::Caffeine.Jni.JObject other) : base (other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		public static global::javax.jws.soap.SOAPBinding_Style[] values ()
		{
			// Elements of the wrapped Java array are cast to SOAPBinding_Style[] by way of object.
			global::Caffeine.Jni.JObjectArray array = new global::Caffeine.Jni.JObjectArray (values_mid0.CallObject ((global::Caffeine.Jni.JObject) null, new object[0]));
			return (global::javax.jws.soap.SOAPBinding_Style[]) (object) array.Elements;
		}
		
		public static global::javax.jws.soap.SOAPBinding_Style valueOf (global::java.lang.String @arg0)
		{
			// The receiver is a null JObject because valueOf is static; the string argument names
			// the constant to look up.
			return new global::javax.jws.soap.SOAPBinding_Style (valueOf_mid1.CallObject ((global::Caffeine.Jni.JObject) null, new object[] { @arg0 }));
		}

	} /* class SOAPBinding_Style */
	
}
#pragma warning restore 1591
