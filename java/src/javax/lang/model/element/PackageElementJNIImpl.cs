/*
 * Presents a Java PackageElement through the .NET PackageElement, QualifiedNameable and Element
 * interfaces. The static constructor resolves the PackageElement class and thirteen method handles
 * by JNI descriptor, and each instance method calls one handle on the wrapped reference. Results
 * that are Java interfaces are wrapped in the matching JNIImpl class, such as NameJNIImpl,
 * SetJNIImpl, ListJNIImpl or TypeMirrorJNIImpl, while booleans and ints are returned directly.
 * getEnclosingElement and getAnnotation return null for a null Java result; the other
 * object-returning methods wrap what they receive.
 */
using System;


#pragma warning disable 1591

namespace javax.lang.model.element
{
	public sealed class PackageElementJNIImpl : global::java.lang.Object, global::javax.lang.model.element.PackageElement, global::javax.lang.model.element.QualifiedNameable, global::javax.lang.model.element.Element
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JMethod getSimpleName_mid0;
		private static readonly global::Caffeine.Jni.JMethod getQualifiedName_mid1;
		private static readonly global::Caffeine.Jni.JMethod isUnnamed_mid2;
		private static readonly global::Caffeine.Jni.JMethod getEnclosingElement_mid3;
		private static readonly global::Caffeine.Jni.JMethod equals_mid4;
		private static readonly global::Caffeine.Jni.JMethod hashCode_mid5;
		private static readonly global::Caffeine.Jni.JMethod getModifiers_mid6;
		private static readonly global::Caffeine.Jni.JMethod getAnnotation_mid7;
		private static readonly global::Caffeine.Jni.JMethod asType_mid8;
		private static readonly global::Caffeine.Jni.JMethod accept_mid9;
		private static readonly global::Caffeine.Jni.JMethod getKind_mid10;
		private static readonly global::Caffeine.Jni.JMethod getAnnotationMirrors_mid11;
		private static readonly global::Caffeine.Jni.JMethod getEnclosedElements_mid12;

		static PackageElementJNIImpl()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/lang/model/element/PackageElement");
			// getSimpleName and getQualifiedName share the descriptor
			// "()Ljavax/lang/model/element/Name;" and differ only by name.
			getSimpleName_mid0 = clazz.GetMethod ("getSimpleName", "()Ljavax/lang/model/element/Name;");
			getQualifiedName_mid1 = clazz.GetMethod ("getQualifiedName", "()Ljavax/lang/model/element/Name;");
			isUnnamed_mid2 = clazz.GetMethod ("isUnnamed", "()Z");
			getEnclosingElement_mid3 = clazz.GetMethod ("getEnclosingElement", "()Ljavax/lang/model/element/Element;");
			equals_mid4 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
			hashCode_mid5 = clazz.GetMethod ("hashCode", "()I");
			// Raw Set and List appear in these descriptors because JNI signatures carry no generic
			// type arguments.
			getModifiers_mid6 = clazz.GetMethod ("getModifiers", "()Ljava/util/Set;");
			getAnnotation_mid7 = clazz.GetMethod ("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
			asType_mid8 = clazz.GetMethod ("asType", "()Ljavax/lang/model/type/TypeMirror;");
			accept_mid9 = clazz.GetMethod ("accept", "(Ljavax/lang/model/element/ElementVisitor;Ljava/lang/Object;)Ljava/lang/Object;");
			getKind_mid10 = clazz.GetMethod ("getKind", "()Ljavax/lang/model/element/ElementKind;");
			getAnnotationMirrors_mid11 = clazz.GetMethod ("getAnnotationMirrors", "()Ljava/util/List;");
			getEnclosedElements_mid12 = clazz.GetMethod ("getEnclosedElements", "()Ljava/util/List;");
		}
		
		/// <summary>
		/// Wraps an existing Java reference; no Java object is created here, since this class
		/// resolves no constructor handles.
		/// </summary>
		public PackageElementJNIImpl (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}

		public global::javax.lang.model.element.Name getSimpleName ()
		{
			// The Name result is wrapped in NameJNIImpl, the class that wraps the Name interface.
			return new global::javax.lang.model.element.NameJNIImpl (getSimpleName_mid0.CallObject (this, new object[0]));
		}
		
		public global::javax.lang.model.element.Name getQualifiedName ()
		{
			return new global::javax.lang.model.element.NameJNIImpl (getQualifiedName_mid1.CallObject (this, new object[0]));
		}
		
		public bool isUnnamed ()
		{
			// The Java boolean result is returned directly, with no wrapper.
			return isUnnamed_mid2.CallBoolean (this, new object[0]);
		}
		
		public global::javax.lang.model.element.Element getEnclosingElement ()
		{
			// The enclosing element is wrapped in the generic ElementJNIImpl, not in a
			// package-specific type; a Java null gives null.
			var result = getEnclosingElement_mid3.CallObject (this, new object[0]);
			return result == null ? null : new global::javax.lang.model.element.ElementJNIImpl (result);
		}
		
		public bool equals (global::java.lang.Object @arg0)
		{
			return equals_mid4.CallBoolean (this, new object[] { @arg0 });
		}
		
		public int hashCode ()
		{
			// Both equals and hashCode run on the Java side against the wrapped object.
			return hashCode_mid5.CallInt (this, new object[0]);
		}
		
		public global::java.util.Set getModifiers ()
		{
			// The Java Set of modifiers is returned behind the SetJNIImpl wrapper.
			return new global::java.util.SetJNIImpl (getModifiers_mid6.CallObject (this, new object[0]));
		}
		
		public global::java.lang.annotation.Annotation getAnnotation (global::java.lang.Class @arg0)
		{
			// The Class argument selects the annotation type. A result is wrapped in
			// AnnotationJNIImpl; an absent annotation gives null.
			var result = getAnnotation_mid7.CallObject (this, new object[] { @arg0 });
			return result == null ? null : new global::java.lang.annotation.AnnotationJNIImpl (result);
		}
		
		public global::javax.lang.model.type.TypeMirror asType ()
		{
			// The type view of the package is wrapped in TypeMirrorJNIImpl.
			return new global::javax.lang.model.type.TypeMirrorJNIImpl (asType_mid8.CallObject (this, new object[0]));
		}
		
		public global::java.lang.Object accept (global::javax.lang.model.element.ElementVisitor @arg0, global::java.lang.Object @arg1)
		{
			// Passes the visitor and its extra argument to Java, and wraps the visitor's result as
			// a plain java.lang.Object.
			return new global::java.lang.Object (accept_mid9.CallObject (this, new object[] { @arg0, @arg1 }));
		}
		
		public global::javax.lang.model.element.ElementKind getKind ()
		{
			// The kind is a Java enum constant, wrapped in ElementKind.
			return new global::javax.lang.model.element.ElementKind (getKind_mid10.CallObject (this, new object[0]));
		}
		
		public global::java.util.List getAnnotationMirrors ()
		{
			// Both list getters return ListJNIImpl wrappers; getAnnotationMirrors and
			// getEnclosedElements share the descriptor "()Ljava/util/List;".
			return new global::java.util.ListJNIImpl (getAnnotationMirrors_mid11.CallObject (this, new object[0]));
		}
		
		public global::java.util.List getEnclosedElements ()
		{
			return new global::java.util.ListJNIImpl (getEnclosedElements_mid12.CallObject (this, new object[0]));
		}

	} /* class PackageElement */
}

#pragma warning restore 1591
