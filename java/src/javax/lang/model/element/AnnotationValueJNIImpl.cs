/*
 * Wraps a Java AnnotationValue so C# can read its text form and its value and can run a visitor
 * over it. The handles are resolved on the interface in the static constructor, and each method
 * calls one of them on the wrapped reference. Object results, including the value and the
 * visitor's result, come back as plain java.lang.Object wrappers with no more specific C# type.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    //package javax.lang.model.element

    /*
     	public interface AnnotationValue {
	java.lang.String toString();
	java.lang.Object getValue();
	java.lang.Object accept(AnnotationValueVisitor arg0, java.lang.Object arg1);
}


     */


    public sealed class AnnotationValueJNIImpl : java.lang.Object, AnnotationValue
    {

		private static readonly JClass clazz;
		private static readonly JMethod toString_mid0, getValue_mid1, accept_mid2;

		static AnnotationValueJNIImpl() {
			clazz = JClass.ForName("javax/lang/model/element/AnnotationValue");
			
			toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			getValue_mid1 = clazz.GetMethod("getValue", "()Ljava/lang/Object;");
			// accept takes a visitor and an extra argument and returns an Object, as the
			// descriptor shows.
			accept_mid2 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/AnnotationValueVisitor;Ljava/lang/Object;)Ljava/lang/Object;");

		}

		public AnnotationValueJNIImpl (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public java.lang.String toString(){
		return new java.lang.String(toString_mid0.CallObject (this));
	}

	public java.lang.Object getValue(){
		return new java.lang.Object(getValue_mid1.CallObject (this));
	}

	public java.lang.Object accept(AnnotationValueVisitor arg0, java.lang.Object arg1){
		// The visitor and the extra argument are both forwarded to the Java call, and whatever
		// comes back is wrapped as a plain Object.
		return new java.lang.Object(accept_mid2.CallObject(this, arg0, arg1));
	}


	}
}
