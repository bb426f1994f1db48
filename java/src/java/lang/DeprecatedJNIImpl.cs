/*
 * Presents a Java object that implements the java/lang/Deprecated annotation interface as a .NET
 * object. It forwards equals, toString, hashCode and annotationType across JNI to the wrapped
 * reference. The method handles are resolved once in the static constructor and shared by every
 * instance.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	public sealed class DeprecatedJNIImpl : /* extends */ java.lang.Object , java.lang.Deprecated , java.lang.annotation.Annotation
	{
		private static readonly JClass clazz ;
		private static readonly JMethod equals_mid0 ;
		private static readonly JMethod toString_mid1 ;
		private static readonly JMethod hashCode_mid2 ;
		private static readonly JMethod annotationType_mid3 ;

		static DeprecatedJNIImpl()
		{
			// The handles are looked up on the annotation interface, not on a concrete class, so
			// each call dispatches to whichever class implements it in the wrapped Java object.
			clazz =  JClass.ForName("java/lang/Deprecated");

			equals_mid0 =  clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid1 =  clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid2 =  clazz.GetMethod("hashCode", "()I");
			annotationType_mid3 =  clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		}

		public DeprecatedJNIImpl(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		public bool equals(Object arg0)
		{
			return equals_mid0.CallBoolean(this, arg0);
		}

		public String toString()
		{
			return new String(toString_mid1.CallObject(this));
		}

		public int hashCode()
		{
			return hashCode_mid2.CallInt(this);
		}

		public java.lang.Class annotationType()
		{
			return new java.lang.Class(annotationType_mid3.CallObject(this));
		}

		//----------------------------------------------------------------------

	}
}
