/*
 * Wraps a Java InitParam annotation instance, giving C# its name and value strings along with the
 * standard annotation members. The static constructor resolves all six handles once against the
 * annotation interface. Each method invokes one handle on the wrapped reference and rewraps object
 * results, so every call crosses JNI.
 */
using System;
using Caffeine.Jni;

namespace javax.jws.soap
{
    //package javax.jws.soap



    /*
     	public @interface InitParam {
	java.lang.String name();
	java.lang.String value();
}
     */


    public sealed class InitParamJNIImpl : java.lang.Object, InitParam
    {

		private static readonly JClass clazz;
		private static readonly JMethod name_mid0, value_mid1, equals_mid2, toString_mid3, hashCode_mid4, annotationType_mid5;

		static InitParamJNIImpl() {
			clazz = JClass.ForName("javax/jws/soap/InitParam");
			
			// name and value share the descriptor "()Ljava/lang/String;", which means no arguments
			// and a String result.
			name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
			value_mid1 = clazz.GetMethod("value", "()Ljava/lang/String;");
			equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid5 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");

		}

		public InitParamJNIImpl (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public java.lang.String name(){
		return new java.lang.String(name_mid0.CallObject (this));
	}

	public java.lang.String value(){
		return new java.lang.String(value_mid1.CallObject (this));
	}

	/// <summary>
	/// The argument is passed to the Java equals, and the Java boolean comes back as a C# bool.
	/// </summary>
	public bool equals(java.lang.Object arg0){
		return equals_mid2.CallBoolean (this, arg0);
	}

	public java.lang.String toString(){
		return new java.lang.String(toString_mid3.CallObject (this));
	}

	public int hashCode(){
		return hashCode_mid4.CallInt (this);
	}

	public java.lang.Class annotationType(){
		return new java.lang.Class(annotationType_mid5.CallObject (this));
	}


	}
}
