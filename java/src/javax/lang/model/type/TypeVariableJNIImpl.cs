/*
 * Wraps a Java TypeVariable so C# can read its element, its lower and upper bound types and its
 * kind, and can run a type visitor over it, along with equals, toString and hashCode. The static
 * constructor resolves eight handles on the interface, and each method invokes one of them on the
 * wrapped reference. Each reference result goes into a matching wrapper: ElementJNIImpl for the
 * element, TypeMirrorJNIImpl for both bounds and TypeKind for the kind.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.type
{
    //package javax.lang.model.type


    /*
     	public interface TypeVariable extends ReferenceType {
	Element asElement();
	TypeMirror getLowerBound();
	TypeMirror getUpperBound();
}
 */

public sealed class TypeVariableJNIImpl : java.lang.Object, TypeVariable
{

		private static readonly JClass clazz;
		private static readonly JMethod asElement_mid0, getLowerBound_mid1, getUpperBound_mid2, equals_mid3, toString_mid4, hashCode_mid5, accept_mid6, getKind_mid7;

		static TypeVariableJNIImpl() {
			clazz = JClass.ForName("javax/lang/model/type/TypeVariable");
			
			asElement_mid0 = clazz.GetMethod("asElement", "()Ljavax/lang/model/element/Element;");
			// Both bound methods return a TypeMirror reference, so getLowerBound and getUpperBound
			// share the same descriptor.
			getLowerBound_mid1 = clazz.GetMethod("getLowerBound", "()Ljavax/lang/model/type/TypeMirror;");
			getUpperBound_mid2 = clazz.GetMethod("getUpperBound", "()Ljavax/lang/model/type/TypeMirror;");
			equals_mid3 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid4 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid5 = clazz.GetMethod("hashCode", "()I");
			accept_mid6 = clazz.GetMethod("accept", "(Ljavax/lang/model/type/TypeVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
			getKind_mid7 = clazz.GetMethod("getKind", "()Ljavax/lang/model/type/TypeKind;");

		}

		public TypeVariableJNIImpl (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public javax.lang.model.element.Element asElement(){
		return new javax.lang.model.element.ElementJNIImpl(asElement_mid0.CallObject (this));
	}

	public TypeMirror getLowerBound(){
		// Each call builds a new TypeMirrorJNIImpl around the returned reference and hands it back
		// typed as the general TypeMirror interface.
		return new TypeMirrorJNIImpl(getLowerBound_mid1.CallObject (this));
	}

	public TypeMirror getUpperBound(){
		return new TypeMirrorJNIImpl(getUpperBound_mid2.CallObject (this));
	}

	public bool equals(java.lang.Object arg0){
		return equals_mid3.CallBoolean (this, arg0);
	}

	public java.lang.String toString(){
		return new java.lang.String(toString_mid4.CallObject (this));
	}

	public int hashCode(){
		return hashCode_mid5.CallInt (this);
	}

	public java.lang.Object accept(TypeVisitor arg0, java.lang.Object arg1){
		// The visitor and the extra argument go to the Java accept, and the result is wrapped only
		// as a plain Object.
		return new java.lang.Object(accept_mid6.CallObject(this, arg0, arg1));
	}

	public TypeKind getKind(){
		// The kind comes back as a Java enum reference and is wrapped in a new TypeKind instance
		// on every call.
		return new TypeKind(getKind_mid7.CallObject (this));
	}


	}
}
