/*
 * Wraps a Java SOAPMessageHandler annotation instance so C# can read its name, handler class name,
 * init parameters, headers and roles, as well as the standard annotation members. The static
 * constructor resolves nine handles once against the annotation interface. Scalar members rewrap
 * the returned reference as a java.lang.String. Array members first wrap the returned Java array
 * in a JObjectArray and then cast its Elements to the C# array type.
 */
using System;
using Caffeine.Jni;

namespace javax.jws.soap
{
    //package javax.jws.soap



    /*
     	public @interface SOAPMessageHandler {
	java.lang.String name();
	java.lang.String className() default "";
	javax.jws.soap.InitParam[] initParams() default {};
	java.lang.String[] headers() default {};
	java.lang.String[] roles() default {};
}
     */


    public sealed class SOAPMessageHandlerJNIImpl : java.lang.Object, SOAPMessageHandler
    {

		private static readonly JClass clazz;
		private static readonly JMethod name_mid0, className_mid1, initParams_mid2, headers_mid3, roles_mid4, equals_mid5, toString_mid6, hashCode_mid7, annotationType_mid8;

		static SOAPMessageHandlerJNIImpl() {
			clazz = JClass.ForName("javax/jws/soap/SOAPMessageHandler");
			
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			className_mid1 = clazz.GetMethod("className", "()Ljava/lang/String;");
			// The leading "[" in a descriptor marks an array return, here an array of InitParam;
			// headers and roles return String arrays in the same way.
			initParams_mid2 = clazz.GetMethod("initParams", "()[Ljavax/jws/soap/InitParam;");
			headers_mid3 = clazz.GetMethod("headers", "()[Ljava/lang/String;");
			roles_mid4 = clazz.GetMethod("roles", "()[Ljava/lang/String;");
			equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid8 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");

		}

		public SOAPMessageHandlerJNIImpl (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public java.lang.String name(){
		return new java.lang.String(name_mid0.CallObject (this));
	}

	public java.lang.String className(){
		return new java.lang.String(className_mid1.CallObject (this));
	}

	public InitParam[] initParams(){
		// The Java array reference is wrapped first so its elements can be read. The result is
		// cast to InitParamJNIImpl[], which the InitParam[] return type accepts through C# array
		// covariance.
		JObjectArray rsexpr0 = new JObjectArray(initParams_mid2.CallObject(this));
		return (InitParamJNIImpl[]) rsexpr0.Elements;
	}

	public java.lang.String[] headers(){
		// Uses the same two-step unwrap as initParams, but casts the elements to
		// java.lang.String[].
		JObjectArray rsexpr0 = new JObjectArray(headers_mid3.CallObject(this));
		return (java.lang.String[]) rsexpr0.Elements;
	}

	public java.lang.String[] roles(){
		JObjectArray rsexpr0 = new JObjectArray(roles_mid4.CallObject(this));
		// roles follows the same path as headers, using its own handle.
		return (java.lang.String[]) rsexpr0.Elements;
	}

	public bool equals(java.lang.Object arg0){
		return equals_mid5.CallBoolean (this, arg0);
	}

	public java.lang.String toString(){
		return new java.lang.String(toString_mid6.CallObject (this));
	}

	public int hashCode(){
		return hashCode_mid7.CallInt (this);
	}

	public java.lang.Class annotationType(){
		return new java.lang.Class(annotationType_mid8.CallObject (this));
	}


	}
}
