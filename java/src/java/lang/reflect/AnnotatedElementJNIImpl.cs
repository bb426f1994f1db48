/*
 * Implements the AnnotatedElement interface over a JVM object by calling the methods of
 * java/lang/reflect/AnnotatedElement through handles looked up once from that interface's class.
 * Single results come back as new AnnotationJNIImpl wrappers, arrays are read through
 * JObjectArray, and the boolean query uses CallBoolean to match the Z in its descriptor. The only
 * constructor takes an existing JObject, so every instance starts from a reference obtained
 * elsewhere.
 */
using System;
using Caffeine.Jni;
using java.lang.reflect;

namespace java.lang.reflect { 
	public sealed class AnnotatedElementJNIImpl : global::java.lang.Object,AnnotatedElement
	{
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/reflect/AnnotatedElement");
		
		private static readonly global::Caffeine.Jni.JMethod getAnnotation_mid0 = clazz.GetMethod("getAnnotation", "(Ljava/lang/Class;)Ljava/lang/annotation/Annotation;");
		private static readonly global::Caffeine.Jni.JMethod getAnnotations_mid1 = clazz.GetMethod("getAnnotations", "()[Ljava/lang/annotation/Annotation;");
		private static readonly global::Caffeine.Jni.JMethod getDeclaredAnnotations_mid2 = clazz.GetMethod("getDeclaredAnnotations", "()[Ljava/lang/annotation/Annotation;");
		private static readonly global::Caffeine.Jni.JMethod isAnnotationPresent_mid3 = clazz.GetMethod("isAnnotationPresent", "(Ljava/lang/Class;)Z");
		
		public AnnotatedElementJNIImpl(global::Caffeine.Jni.JObject other) : base(other) {}
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
		
		public global::java.lang.annotation.Annotation getAnnotation(java.lang.Class arg0) {
			return (new global::java.lang.annotation.AnnotationJNIImpl(getAnnotation_mid0.CallObject(this, new object[]{arg0})));
		}
		
		public global::java.lang.annotation.Annotation[] getAnnotations() {
			// The returned reference is read as a JObjectArray and its Elements are cast to
			// AnnotationJNIImpl[]. C# array covariance lets that array be returned as
			// Annotation[].
			global::Caffeine.Jni.JObjectArray jobjarray = new global::Caffeine.Jni.JObjectArray(getAnnotations_mid1.CallObject(this, new object[]{}));
			return (global::java.lang.annotation.AnnotationJNIImpl[])jobjarray.Elements;
		}
		
		public global::java.lang.annotation.Annotation[] getDeclaredAnnotations() {
			global::Caffeine.Jni.JObjectArray jobjarray = new global::Caffeine.Jni.JObjectArray(getDeclaredAnnotations_mid2.CallObject(this, new object[]{}));
			return (global::java.lang.annotation.AnnotationJNIImpl[])jobjarray.Elements;
		}
		
		public bool isAnnotationPresent(java.lang.Class arg0) {
			return isAnnotationPresent_mid3.CallBoolean(this, new object[]{arg0});
		}
	}
}
