/*
 * Wraps the JVM exception java/lang/annotation/AnnotationTypeMismatchException, resolving its
 * constructor and two accessors once from the class handle. The public constructor hands ctor0,
 * whose descriptor takes a reflect.Method and a String and returns void, to the base class along
 * with both arguments. The accessors call the Java instance with this as receiver and wrap each
 * returned reference in a new C# object.
 */
using System;
using Caffeine.Jni;
using java.lang.annotation;

namespace java.lang.annotation { 
	public class AnnotationTypeMismatchException : global::java.lang.RuntimeException
	{
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName("java/lang/annotation/AnnotationTypeMismatchException");
		
		private static readonly global::Caffeine.Jni.JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/reflect/Method;Ljava/lang/String;)V");
		
		private static readonly global::Caffeine.Jni.JMethod element_mid0 = clazz.GetMethod("element", "()Ljava/lang/reflect/Method;");
		private static readonly global::Caffeine.Jni.JMethod foundType_mid1 = clazz.GetMethod("foundType", "()Ljava/lang/String;");
		
		public AnnotationTypeMismatchException(global::java.lang.reflect.Method arg0, global::java.lang.String arg1) : base(ctor0, arg0, arg1) {}
		
		protected AnnotationTypeMismatchException(global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		public AnnotationTypeMismatchException(global::Caffeine.Jni.JObject other) : base(other) {}
		
		public static global::Caffeine.Jni.JClass JClass
		{
			get 
			{
				return clazz;
			}
		}
		
		public virtual global::java.lang.reflect.Method element() {
			return (new global::java.lang.reflect.Method(element_mid0.CallObject(this, new object[]{})));
		}
		
		public virtual global::java.lang.String foundType() {
			return (new global::java.lang.String(foundType_mid1.CallObject(this, new object[]{})));
		}
	}
}
