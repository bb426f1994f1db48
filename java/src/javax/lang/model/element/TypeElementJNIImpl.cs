/*
 * Wraps any Java object that implements the TypeElement interface, so C# code can read its class
 * details through JNI. The class handle names the interface, not an implementing class. Method IDs
 * taken from an interface dispatch to whatever class the Java object really has, so one proxy fits
 * every implementation. No constructor handle is looked up, so a proxy comes only from wrapping an
 * existing JObject. Each method forwards through its handle and wraps the result in the matching
 * proxy type.
 */
using System;
using Caffeine.Jni;
using CaffeineLocale = Caffeine.Jni.Locale;
using CaffeineRuntime = Caffeine.Jni.Runtime;

namespace javax.lang.model.element
{
	public sealed class TypeElementJNIImpl : java.lang.Object, TypeElement
	{
		static readonly JClass clazz;
		static readonly JMethod getSuperclass_mid0;
		static readonly JMethod getInterfaces_mid1;
		static readonly JMethod getSimpleName_mid2;
		static readonly JMethod getTypeParameters_mid3;
		static readonly JMethod getQualifiedName_mid4;
		static readonly JMethod getNestingKind_mid5;
		static readonly JMethod getEnclosedElements_mid6;
		static readonly JMethod getEnclosingElement_mid7;
		static readonly JMethod equals_mid8;
		static readonly JMethod hashCode_mid9;
		static readonly JMethod getModifiers_mid10;
		static readonly JMethod getAnnotation_mid11;
		static readonly JMethod asType_mid12;
		static readonly JMethod accept_mid13;
		static readonly JMethod getKind_mid14;
		static readonly JMethod getAnnotationMirrors_mid15;

		// Constructors ------------------------------------------------
		static TypeElementJNIImpl()
		{
			clazz = JClass.ForName("javax/lang/model/element/TypeElement");
			
			getSuperclass_mid0 = clazz.GetMethod("getSuperclass", "()Ljavax/lang/model/type/TypeMirror;");
			getInterfaces_mid1 = clazz.GetMethod("getInterfaces", "()Ljava/util/List;");
			getSimpleName_mid2 = clazz.GetMethod("getSimpleName", "()Ljavax/lang/model/element/Name;");
			getTypeParameters_mid3 = clazz.GetMethod("getTypeParameters", "()Ljava/util/List;");
			getQualifiedName_mid4 = clazz.GetMethod("getQualifiedName", "()Ljavax/lang/model/element/Name;");
			getNestingKind_mid5 = clazz.GetMethod("getNestingKind", "()Ljavax/lang/model/element/NestingKind;");
			getEnclosedElements_mid6 = clazz.GetMethod("getEnclosedElements", "()Ljava/util/List;");
			getEnclosingElement_mid7 = clazz.GetMethod("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
			equals_mid8 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid9 = clazz.GetMethod("hashCode", "()I");
			getModifiers_mid10 = clazz.GetMethod("getModifiers", "()Ljava/util/Set;");
			getAnnotation_mid11 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
			asType_mid12 = clazz.GetMethod("asType", "()Ljavax/lang/model/type/TypeMirror;");
			accept_mid13 = clazz.GetMethod("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
			getKind_mid14 = clazz.GetMethod("getKind", "()Ljavax/lang/model/element/ElementKind;");
			getAnnotationMirrors_mid15 = clazz.GetMethod("getAnnotationMirrors", "()Ljava/util/List;");
			
		}

		public TypeElementJNIImpl(JObject other) : base(other)
		{
		}
		
		// Methods ------------------------------------------------------
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		/// <summary>
		/// The superclass comes back as a TypeMirrorJNIImpl proxy, the same proxy kind that asType
		/// returns.
		/// </summary>
		public javax.lang.model.type.TypeMirror getSuperclass()
		{
			var __return = new javax.lang.model.type.TypeMirrorJNIImpl(getSuperclass_mid0.CallObject(this));
			return __return;

		}
		/// <summary>
		/// getInterfaces, getTypeParameters, getEnclosedElements and getAnnotationMirrors each
		/// return a Java List wrapped as ListJNIImpl. This wrapper does not fix what type the
		/// elements have.
		/// </summary>
		public java.util.List getInterfaces()
		{
			var __return = new java.util.ListJNIImpl(getInterfaces_mid1.CallObject(this));
			return __return;

		}
		public Name getSimpleName()
		{
			var __return = new NameJNIImpl(getSimpleName_mid2.CallObject(this));
			return __return;

		}
		public java.util.List getTypeParameters()
		{
			var __return = new java.util.ListJNIImpl(getTypeParameters_mid3.CallObject(this));
			return __return;

		}
		public Name getQualifiedName()
		{
			var __return = new NameJNIImpl(getQualifiedName_mid4.CallObject(this));
			return __return;

		}
		/// <summary>
		/// NestingKind and ElementKind are built straight from the returned reference, unlike the
		/// interface-typed results, which go through a JNIImpl class.
		/// </summary>
		public NestingKind getNestingKind()
		{
			var __return = new NestingKind(getNestingKind_mid5.CallObject(this));
			return __return;

		}
		public java.util.List getEnclosedElements()
		{
			var __return = new java.util.ListJNIImpl(getEnclosedElements_mid6.CallObject(this));
			return __return;

		}
		/// <summary>
		/// The enclosing element is wrapped as the general ElementJNIImpl, not as a
		/// TypeElementJNIImpl, even when the Java object is itself a type element.
		/// </summary>
		public Element getEnclosingElement()
		{
			var __return = new ElementJNIImpl(getEnclosingElement_mid7.CallObject(this));
			return __return;

		}
		/// <summary>
		/// Declared new, so it hides the base member rather than overriding it. A call through a
		/// java.lang.Object reference runs the base version, and only a call through this type
		/// reaches the Java equals looked up here. hashCode below works the same way.
		/// </summary>
		public new bool equals(java.lang.Object arg0)
		{
			var __return = equals_mid8.CallBoolean(this, arg0);
			return __return;

		}
		public new int hashCode()
		{
			var __return = hashCode_mid9.CallInt(this);
			return __return;

		}
		/// <summary>
		/// The Java Set of modifiers is wrapped as SetJNIImpl so it can be used through the Set
		/// interface.
		/// </summary>
		public java.util.Set getModifiers()
		{
			var __return = new java.util.SetJNIImpl(getModifiers_mid10.CallObject(this));
			return __return;

		}
		public java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0)
		{
			// The result is wrapped as the Annotation interface, whatever annotation type arg0
			// asks for; an absent annotation gives null.
			var __obj = getAnnotation_mid11.CallObject(this, arg0);
			// This is the only method here that checks for null before wrapping; the others wrap
			// whatever reference comes back.
			var __return = __obj == null ? null : new java.lang.annotation.AnnotationJNIImpl(__obj);
			return __return;

		}
		public javax.lang.model.type.TypeMirror asType()
		{
			var __return = new javax.lang.model.type.TypeMirrorJNIImpl(asType_mid12.CallObject(this));
			return __return;

		}
		/// <summary>
		/// The visitor and its extra argument go to the Java accept. The result is wrapped as a
		/// plain java.lang.Object, whatever type the visitor returned.
		/// </summary>
		public java.lang.Object accept(ElementVisitor arg0, java.lang.Object arg1)
		{
			var __return = new java.lang.Object(accept_mid13.CallObject(this, arg0, arg1));
			return __return;

		}
		public ElementKind getKind()
		{
			var __return = new ElementKind(getKind_mid14.CallObject(this));
			return __return;

		}
		public java.util.List getAnnotationMirrors()
		{
			var __return = new java.util.ListJNIImpl(getAnnotationMirrors_mid15.CallObject(this));
			return __return;

		}
		
	} /* End class TypeElementJNIImpl */

} /* End namespace javax.lang.model.element */
