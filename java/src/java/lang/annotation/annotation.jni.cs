/*
 * Wraps two java.lang.annotation types for C#. One is an implementation of the Target and
 * Annotation interfaces around a Java object that already exists. The other is the
 * AnnotationFormatError throwable with its three Java constructors. Both resolve their Java class
 * by name in a static constructor and forward calls through stored handles.
 */
namespace java.lang.annotation {
	/// <summary>
	/// Only adopts existing Java objects, having no constructor that takes a JConstructor; its
	/// handles come from the Target interface and are invoked on whatever Java object implements
	/// it.
	/// </summary>
	public sealed class TargetJNIImpl : Object, Target, Annotation {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		public TargetJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Methods

		private static readonly Caffeine.Jni.JMethod value_mid0;
		public ElementType[] value() {
			// The returned Java array reference is wrapped as a JObjectArray, and its Elements are
			// cast to ElementType[].
			var arr = new Caffeine.Jni.JObjectArray(value_mid0.CallObject(this));
			return (ElementType[])arr.Elements; //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod equals_mid1;
		public bool equals(java.lang.Object arg0) {
			return equals_mid1.CallBoolean(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod toString_mid2;
		public String toString() {
			return new String(toString_mid2.CallObject(this)); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod hashCode_mid3;
		public int hashCode() {
			return hashCode_mid3.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod annotationType_mid4;
		public java.lang.Class annotationType() {
			return new java.lang.Class(annotationType_mid4.CallObject(this)); //@generate end
		}
		
		#endregion
		
		static TargetJNIImpl() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/annotation/Target");
			
			//@generate start
			value_mid0 = clazz.GetMethod("value", "()[Ljava/lang/annotation/ElementType;");
			equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid3 = clazz.GetMethod("hashCode", "()I");
			annotationType_mid4 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
		}
	}
	public class AnnotationFormatError : Error {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		private static readonly Caffeine.Jni.JConstructor ctor0;
		/// <summary>
		/// The C# argument types pick the Java constructor with the matching descriptor: message
		/// only through ctor0, message and cause through ctor1, cause only through ctor2.
		/// </summary>
		public AnnotationFormatError(String arg0) : base(ctor0, arg0) {}
		
		private static readonly Caffeine.Jni.JConstructor ctor1;
		public AnnotationFormatError(String arg0, Throwable arg1) : base(ctor1, arg0, arg1) {}
		
		private static readonly Caffeine.Jni.JConstructor ctor2;
		public AnnotationFormatError(Throwable arg0) : base(ctor2, arg0) {}
		
		protected AnnotationFormatError(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public AnnotationFormatError(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		static AnnotationFormatError() {
			clazz = Caffeine.Jni.JClass.ForName("java/lang/annotation/AnnotationFormatError");
			
			//@generate start
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
			ctor2 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
		}
	}
}
