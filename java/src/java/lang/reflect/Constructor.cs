/*
 * Exposes java.lang.reflect.Constructor to C#. It can read a Java constructor's name, modifiers,
 * parameter, exception and generic types and annotations, or invoke it through newInstance. The
 * static constructor resolves the Java class and one handle per method by name and descriptor, so
 * every handle is ready before first use. Methods with single results return primitives directly
 * or wrap the reference. Methods with array results wrap the Java array as a JObjectArray and cast
 * its Elements to the C# array type, using JNIImpl element types where the declared type is an
 * interface.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang.reflect {
	public sealed class Constructor : AccessibleObject, GenericDeclaration, Member {
		private static readonly JClass clazz;
		
		#region Constructors
		
		protected Constructor(JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		/// <summary>
		/// Wraps an existing Java Constructor reference; no Java object is created.
		/// </summary>
		public Constructor(JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Properties
		
		#endregion

		private static readonly JMethod getModifiers_mid0;
		/// <summary>
		/// Returns the Java modifier bits unchanged as an int.
		/// </summary>
		public int getModifiers() {
			return getModifiers_mid0.CallInt(this); //@generate end
		}
		
		private static readonly JMethod getName_mid1;
		public String getName() {
			return new String(getName_mid1.CallObject(this)); //@generate end
		}
		
		private static readonly JMethod getDeclaringClass_mid2;
		public Class getDeclaringClass() {
			return new Class(getDeclaringClass_mid2.CallObject(this)); //@generate end
		}
		
		private static readonly JMethod getParameterTypes_mid3;
		public Class[] getParameterTypes() {
			// The Java Class[] reference is wrapped as a JObjectArray and its Elements are cast to
			// the C# Class[].
			var arr = new JObjectArray(getParameterTypes_mid3.CallObject(this));
			return (Class[])arr.Elements; //@generate end
		}
		
		private static readonly JMethod getTypeParameters_mid4;
		public TypeVariable[] getTypeParameters() {
			var arr = new JObjectArray(getTypeParameters_mid4.CallObject(this));
			// TypeVariable is an interface, so the elements are cast to a TypeVariableJNIImpl
			// array, which is returned as TypeVariable[] through C# array covariance.
			return (TypeVariableJNIImpl[])arr.Elements; //@generate end
		}
		
		private static readonly JMethod isSynthetic_mid5;
		public bool isSynthetic() {
			return isSynthetic_mid5.CallBoolean(this); //@generate end
		}
		
		private static readonly JMethod newInstance_mid6;
		/// <summary>
		/// arg0 is the whole argument list for the Java constructor, passed as one Object[]; the
		/// new Java instance comes back wrapped as a plain Object whatever its class.
		/// </summary>
		public Object newInstance(java.lang.Object[] arg0) {
			return new Object(newInstance_mid6.CallObject(this, arg0)); //@generate end
		}
		
		private static readonly JMethod toGenericString_mid7;
		public String toGenericString() {
			return new String(toGenericString_mid7.CallObject(this)); //@generate end
		}
		
		private static readonly JMethod getExceptionTypes_mid8;
		public Class[] getExceptionTypes() {
			var arr = new JObjectArray(getExceptionTypes_mid8.CallObject(this));
			return (Class[])arr.Elements; //@generate end
		}
		
		private static readonly JMethod getGenericExceptionTypes_mid9;
		public Type[] getGenericExceptionTypes() {
			var arr = new JObjectArray(getGenericExceptionTypes_mid9.CallObject(this));
			// The TypeJNIImpl array is returned as Type[] through array covariance, since Type is
			// an interface.
			return (TypeJNIImpl[])arr.Elements; //@generate end
		}
		
		private static readonly JMethod getGenericParameterTypes_mid10;
		public Type[] getGenericParameterTypes() {
			var arr = new JObjectArray(getGenericParameterTypes_mid10.CallObject(this));
			return (TypeJNIImpl[])arr.Elements; //@generate end
		}
		
		private static readonly JMethod getParameterAnnotations_mid11;
		public java.lang.annotation.Annotation[][] getParameterAnnotations() {
			var arr = new JObjectArray(getParameterAnnotations_mid11.CallObject(this));
			// The result has one inner array per parameter; the cast goes through object so the
			// compiler accepts converting Elements to a jagged array type, leaving the check to
			// run time.
			return (java.lang.annotation.AnnotationJNIImpl[][])(object)arr.Elements; //@generate end
		}
		
		private static readonly JMethod isVarArgs_mid12;
		public bool isVarArgs() {
			return isVarArgs_mid12.CallBoolean(this); //@generate end
		}
		
		private static readonly JMethod equals_mid13;
		public override bool equals(java.lang.Object arg0) {
			return equals_mid13.CallBoolean(this, arg0); //@generate end
		}
		
		private static readonly JMethod toString_mid14;
		public override String toString() {
			return new String(toString_mid14.CallObject(this)); //@generate end
		}
		
		private static readonly JMethod hashCode_mid15;
		public override int hashCode() {
			return hashCode_mid15.CallInt(this); //@generate end
		}
		
		private static readonly JMethod getAnnotation_mid16;
		public override java.lang.annotation.Annotation getAnnotation(Class arg0) {
			// arg0 is the annotation class to look for; the result is wrapped in
			// AnnotationJNIImpl.
			return new java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid16.CallObject(this, arg0)); //@generate end
		}
		
		private static readonly JMethod getDeclaredAnnotations_mid17;
		public override java.lang.annotation.Annotation[] getDeclaredAnnotations() {
			var arr = new JObjectArray(getDeclaredAnnotations_mid17.CallObject(this));
			return (java.lang.annotation.AnnotationJNIImpl[])arr.Elements; //@generate end
		}
		//@generate end
		
		static Constructor() {
			// Resolved first, because every GetMethod call below is made on clazz.
			clazz = JClass.ForName("java/lang/reflect/Constructor");

			getModifiers_mid0 = clazz.GetMethod("getModifiers","()I");
			getName_mid1 = clazz.GetMethod("getName","()Ljava/lang/String;");
			getDeclaringClass_mid2 = clazz.GetMethod("getDeclaringClass","()Ljava/lang/Class;");
			// A [ before a type marks an array, so ()[Ljava/lang/Class; is a method with no
			// arguments that returns Class[].
			getParameterTypes_mid3 = clazz.GetMethod("getParameterTypes","()[Ljava/lang/Class;");
			getTypeParameters_mid4 = clazz.GetMethod("getTypeParameters","()[Ljava/lang/reflect/TypeVariable;");
			isSynthetic_mid5 = clazz.GetMethod("isSynthetic","()Z");
			// newInstance takes a single Object[] and returns an Object, which is why the wrapper
			// passes arg0 as one argument.
			newInstance_mid6 = clazz.GetMethod("newInstance","([Ljava/lang/Object;)Ljava/lang/Object;");
			toGenericString_mid7 = clazz.GetMethod("toGenericString","()Ljava/lang/String;");
			getExceptionTypes_mid8 = clazz.GetMethod("getExceptionTypes","()[Ljava/lang/Class;");
			getGenericExceptionTypes_mid9 = clazz.GetMethod("getGenericExceptionTypes","()[Ljava/lang/reflect/Type;");
			getGenericParameterTypes_mid10 = clazz.GetMethod("getGenericParameterTypes","()[Ljava/lang/reflect/Type;");
			// The descriptor uses "[[" for the array of arrays:
			// "[[Ljava/lang/annotation/Annotation;", and lookup succeeds only if this exact text
			// matches the Java method.
			getParameterAnnotations_mid11 = clazz.GetMethod("getParameterAnnotations","()[[Ljava/lang/annotation/Annotation;");
			isVarArgs_mid12 = clazz.GetMethod("isVarArgs","()Z");
			equals_mid13 = clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
			toString_mid14 = clazz.GetMethod("toString","()Ljava/lang/String;");
			hashCode_mid15 = clazz.GetMethod("hashCode","()I");
			// getAnnotation is the only method here whose handle takes an argument besides the
			// receiver: a Class, as (Ljava/lang/Class;) shows.
			getAnnotation_mid16 = clazz.GetMethod("getAnnotation","(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
			getDeclaredAnnotations_mid17 = clazz.GetMethod("getDeclaredAnnotations","()[Ljava/lang/annotation/Annotation;");
			//@generate end
		}
	}
}
