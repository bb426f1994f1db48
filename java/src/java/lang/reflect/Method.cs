/*
 * Wraps a Java reflection method object for C#. The static constructor resolves the class and one
 * handle per Java method, and each adapter calls its handle on this and converts the result.
 * Scalars are returned directly, single objects are wrapped in C# proxies, and arrays come back as
 * a JObjectArray whose Elements are cast to the C# array type. Outside code can create instances
 * only from an existing Java reference, because the class is sealed and its other constructor is
 * protected.
 */
using System;
using Caffeine.Jni;

namespace java.lang.reflect
{
	public sealed class Method : AccessibleObject, GenericDeclaration, Member
	{
		#region Class and constructor

		private static readonly JClass clazz;


		private static readonly JMethod invoke_mid0;
		private static readonly JMethod getModifiers_mid1;
		private static readonly JMethod getName_mid2;
		private static readonly JMethod getDeclaringClass_mid3;
		private static readonly JMethod getParameterTypes_mid4;
		private static readonly JMethod getReturnType_mid5;
		private static readonly JMethod getTypeParameters_mid6;
		private static readonly JMethod isSynthetic_mid7;
		private static readonly JMethod toGenericString_mid8;
		private static readonly JMethod getDefaultValue_mid9;
		private static readonly JMethod getExceptionTypes_mid10;
		private static readonly JMethod getGenericExceptionTypes_mid11;
		private static readonly JMethod getGenericParameterTypes_mid12;
		private static readonly JMethod getGenericReturnType_mid13;
		private static readonly JMethod getParameterAnnotations_mid14;
		private static readonly JMethod isBridge_mid15;
		private static readonly JMethod isVarArgs_mid16;
		private static readonly JMethod equals_mid17;
		private static readonly JMethod toString_mid18;
		private static readonly JMethod hashCode_mid19;
		private static readonly JMethod getAnnotation_mid20;
		private static readonly JMethod getDeclaredAnnotations_mid21;

		static Method ()
		{
			clazz = JClass.ForName("java/lang/reflect/Method");
			// The invoke descriptor takes the target object and an Object array and returns an
			// Object, matching the two C# parameters of invoke.
			invoke_mid0 = clazz.GetMethod("invoke", "(Ljava/lang/Object;[Ljava/lang/Object;)Ljava/lang/Object;");
			getModifiers_mid1 = clazz.GetMethod("getModifiers", "()I");
			getName_mid2 = clazz.GetMethod("getName", "()Ljava/lang/String;");
			getDeclaringClass_mid3 = clazz.GetMethod("getDeclaringClass", "()Ljava/lang/Class;");
			getParameterTypes_mid4 = clazz.GetMethod("getParameterTypes", "()[Ljava/lang/Class;");
			getReturnType_mid5 = clazz.GetMethod("getReturnType", "()Ljava/lang/Class;");
			getTypeParameters_mid6 = clazz.GetMethod("getTypeParameters", "()[Ljava/lang/reflect/TypeVariable;");
			isSynthetic_mid7 = clazz.GetMethod("isSynthetic", "()Z");
			toGenericString_mid8 = clazz.GetMethod("toGenericString", "()Ljava/lang/String;");
			getDefaultValue_mid9 = clazz.GetMethod("getDefaultValue", "()Ljava/lang/Object;");
			getExceptionTypes_mid10 = clazz.GetMethod("getExceptionTypes", "()[Ljava/lang/Class;");
			getGenericExceptionTypes_mid11 = clazz.GetMethod("getGenericExceptionTypes", "()[Ljava/lang/reflect/Type;");
			getGenericParameterTypes_mid12 = clazz.GetMethod("getGenericParameterTypes", "()[Ljava/lang/reflect/Type;");
			getGenericReturnType_mid13 = clazz.GetMethod("getGenericReturnType", "()Ljava/lang/reflect/Type;");
			// The leading [[ marks a two-dimensional array, holding one annotation array per
			// parameter.
			getParameterAnnotations_mid14 = clazz.GetMethod("getParameterAnnotations", "()[[Ljava/lang/annotation/Annotation;");
			isBridge_mid15 = clazz.GetMethod("isBridge", "()Z");
			isVarArgs_mid16 = clazz.GetMethod("isVarArgs", "()Z");
			equals_mid17 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid18 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid19 = clazz.GetMethod("hashCode", "()I");
			getAnnotation_mid20 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
			getDeclaredAnnotations_mid21 = clazz.GetMethod("getDeclaredAnnotations", "()[Ljava/lang/annotation/Annotation;");
		}

		protected Method (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}

		public Method (JObject other) : base (other) { }

		#endregion

		#region Properties

		public static JClass JClass {
			get {
				return clazz;
			}
		}
		#endregion

		#region Java to C# adapters

		/// <summary>
		/// arg0 is the receiver and arg1 the argument list; whatever Java returns is wrapped as a
		/// plain Object, so callers must convert it themselves.
		/// </summary>
		public Object invoke (Object arg0, Object[] arg1)
		{
			return new Object(invoke_mid0.CallObject(this, arg0, arg1));
		}
		public int getModifiers ()
		{
			return getModifiers_mid1.CallInt(this);
		}
		public String getName ()
		{
			return new String(getName_mid2.CallObject(this));
		}
		public Class getDeclaringClass ()
		{
			return new Class(getDeclaringClass_mid3.CallObject(this));
		}
		/// <summary>
		/// The returned Java array is wrapped in JObjectArray and its Elements are cast to Class[];
		/// the cast throws InvalidCastException unless Elements already has that runtime array
		/// type.
		/// </summary>
		public Class[] getParameterTypes ()
		{
			var arr = new JObjectArray(getParameterTypes_mid4.CallObject(this));
			return (Class[])arr.Elements;
		}
		public Class getReturnType ()
		{
			return new Class(getReturnType_mid5.CallObject(this));
		}
		/// <summary>
		/// The cast targets the implementation array type, which C# array covariance then returns
		/// as TypeVariable[].
		/// </summary>
		public TypeVariable[] getTypeParameters ()
		{
			var arr = new JObjectArray(getTypeParameters_mid6.CallObject(this));
			return (TypeVariableJNIImpl[])arr.Elements;
		}
		public bool isSynthetic ()
		{
			return isSynthetic_mid7.CallBoolean(this);
		}
		public String toGenericString ()
		{
			return new String(toGenericString_mid8.CallObject(this));
		}
		public Object getDefaultValue ()
		{
			// Java returns null when the method is not an annotation member with a default.
			var __obj = getDefaultValue_mid9.CallObject(this);
			if (__obj == null)
				return null;
			return new Object(__obj);
		}
		public Class[] getExceptionTypes ()
		{
			var arr = new JObjectArray(getExceptionTypes_mid10.CallObject(this));
			return (Class[])arr.Elements;
		}
		public Type[] getGenericExceptionTypes ()
		{
			var arr = new JObjectArray(getGenericExceptionTypes_mid11.CallObject(this));
			return (TypeJNIImpl[])arr.Elements;
		}
		public Type[] getGenericParameterTypes ()
		{
			var arr = new JObjectArray(getGenericParameterTypes_mid12.CallObject(this));
			return (TypeJNIImpl[])arr.Elements;
		}
		/// <summary>
		/// A single generic type is wrapped in TypeJNIImpl, the concrete class used for every Type
		/// result here.
		/// </summary>
		public Type getGenericReturnType ()
		{
			return new TypeJNIImpl(getGenericReturnType_mid13.CallObject(this));
		}
		/// <summary>
		/// Casting through object lets the jagged array type be reached from whatever static type
		/// Elements has; each inner array holds one parameter's annotations.
		/// </summary>
		public java.lang.annotation.Annotation[][] getParameterAnnotations ()
		{
			var arr = new JObjectArray(getParameterAnnotations_mid14.CallObject(this));
			return (java.lang.annotation.AnnotationJNIImpl[][])(object)arr.Elements;
		}
		public bool isBridge ()
		{
			return isBridge_mid15.CallBoolean(this);
		}
		public bool isVarArgs ()
		{
			return isVarArgs_mid16.CallBoolean(this);
		}
		/// <summary>
		/// equals, toString and hashCode override the base behaviour with calls to the Java object,
		/// so equality follows Java rather than the C# wrapper.
		/// </summary>
		public override bool equals (Object arg0)
		{
			return equals_mid17.CallBoolean(this, arg0);
		}
		public override String toString ()
		{
			return new String(toString_mid18.CallObject(this));
		}
		public override int hashCode ()
		{
			return hashCode_mid19.CallInt(this);
		}
		/// <summary>
		/// The class argument selects the annotation type, and the returned reference is wrapped in
		/// AnnotationJNIImpl to satisfy the Annotation return type.
		/// </summary>
		public override java.lang.annotation.Annotation getAnnotation (Class arg0)
		{
			return new java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid20.CallObject(this, arg0));
		}
		/// <summary>
		/// Follows the same array path as getParameterTypes, cast to the implementation array and
		/// returned as Annotation[].
		/// </summary>
		public override java.lang.annotation.Annotation[] getDeclaredAnnotations ()
		{
			var arr = new JObjectArray(getDeclaredAnnotations_mid21.CallObject(this));
			return (java.lang.annotation.AnnotationJNIImpl[])arr.Elements;
		}
		#endregion

	}
}
