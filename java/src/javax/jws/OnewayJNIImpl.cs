/*
 * Wraps a Java object that implements the Oneway annotation interface, exposing only the four
 * members every annotation inherits. The method handles are looked up on the interface itself, so
 * they work for whatever concrete class backs the wrapped reference. Results that are Java
 * references are rewrapped as java.lang.String or java.lang.Class, and primitive results come back
 * directly.
 */
using System;
using Caffeine.Jni;

namespace javax.jws
{
    //package javax.jws



    /*
     	public abstract @interface Oneway implements java.lang.annotation.Annotation {
	abstract public boolean equals(java.lang.Object arg0);
	abstract public java.lang.String toString();
	abstract public int hashCode();
	abstract public java.lang.Class annotationType();
}
     */


    public sealed class OnewayJNIImpl : java.lang.Object, Oneway
    {

		private static readonly JClass clazz;
		private static readonly JMethod equals_mid0, toString_mid1, hashCode_mid2, annotationType_mid3;

		static OnewayJNIImpl() {
			clazz = JClass.ForName("javax/jws/Oneway");
			
			equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");

		}

		/// <summary>
		/// This is the only constructor and it takes an existing Java reference, so instances can
		/// only wrap objects obtained elsewhere.
		/// </summary>
		public OnewayJNIImpl (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public bool equals(java.lang.Object arg0){
		return equals_mid0.CallBoolean (this, arg0);
	}

	public java.lang.String toString(){
		return new java.lang.String(toString_mid1.CallObject (this));
	}

	public int hashCode(){
		return hashCode_mid2.CallInt (this);
	}

	public java.lang.Class annotationType(){
		return new java.lang.Class(annotationType_mid3.CallObject (this));
	}


	}
}
