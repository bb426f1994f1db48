/*
 * Presents a Java SOAPBinding annotation object through the .NET SOAPBinding and Annotation
 * interfaces. The static constructor resolves the interface class and seven method handles. Each
 * instance method invokes one handle on the wrapped reference and converts the result. The three
 * attribute getters wrap the returned enum constants in the SOAPBinding_Style, SOAPBinding_Use and
 * SOAPBinding_ParameterStyle wrappers, while equals, toString, hashCode and annotationType forward
 * the Annotation methods.
 */
using System;


#pragma warning disable 1591

namespace javax.jws.soap
{
	public sealed class SOAPBindingJNIImpl : global::java.lang.Object, global::javax.jws.soap.SOAPBinding, global::java.lang.annotation.Annotation
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod style_mid0;
		private static readonly global::Caffeine.Jni.JMethod use_mid1;
		private static readonly global::Caffeine.Jni.JMethod parameterStyle_mid2;
		private static readonly global::Caffeine.Jni.JMethod equals_mid3;
		private static readonly global::Caffeine.Jni.JMethod toString_mid4;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid5;
		private static readonly global::Caffeine.Jni.JMethod annotationType_mid6;

		static SOAPBindingJNIImpl()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/jws/soap/SOAPBinding");
			// Descriptors name nested Java enums with a dollar sign, so SOAPBinding$Style maps to
			// the .NET type SOAPBinding_Style.
			style_mid0 = clazz.GetMethod ("style", "()Ljavax/jws/soap/SOAPBinding$Style;");
			use_mid1 = clazz.GetMethod ("use", "()Ljavax/jws/soap/SOAPBinding$Use;");
			parameterStyle_mid2 = clazz.GetMethod ("parameterStyle", "()Ljavax/jws/soap/SOAPBinding$ParameterStyle;");
			equals_mid3 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
			toString_mid4 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
			hashCode_mid5 = clazz.GetMethod ("hashCode", "()I");
			annotationType_mid6 = clazz.GetMethod ("annotationType", "()Ljava/lang/Class;");
		}
		
		public SOAPBindingJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public global::javax.jws.soap.SOAPBinding_Style style ()
		{
			return new global::javax.jws.soap.SOAPBinding_Style (style_mid0.CallObject (this, new object[0]));
		}
		
		public global::javax.jws.soap.SOAPBinding_Use use ()
		{
			return new global::javax.jws.soap.SOAPBinding_Use (use_mid1.CallObject (this, new object[0]));
		}
		
		public global::javax.jws.soap.SOAPBinding_ParameterStyle parameterStyle ()
		{
			return new global::javax.jws.soap.SOAPBinding_ParameterStyle (parameterStyle_mid2.CallObject (this, new object[0]));
		}
		
		public bool equals (global::java.lang.Object @arg0)
		{
			// Equality is decided by the Java equals on the wrapped object; the argument is passed
			// through as given.
			return equals_mid3.CallBoolean (this, new object[] { @arg0 });
		}
		
		public global::java.lang.String toString ()
		{
			return new global::java.lang.String (toString_mid4.CallObject (this, new object[0]));
		}
		
		public int hashCode ()
		{
			return hashCode_mid5.CallInt (this, new object[0]);
		}
		
		public global::java.lang.Class annotationType ()
		{
			// The returned Java Class is wrapped in java.lang.Class so it can be used with the
			// other wrappers.
			return new global::java.lang.Class (annotationType_mid6.CallObject (this, new object[0]));
		}

	} /* class SOAPBinding */
}

#pragma warning restore 1591
