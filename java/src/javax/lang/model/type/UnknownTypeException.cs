/*
 * Wraps the Java UnknownTypeException so it can be built from .NET with a type and an extra
 * argument, or bound to an existing reference. The static constructor resolves the class, its
 * single constructor and two getters. The getters call Java on the wrapped exception and wrap what
 * it returns.
 */
using System;


#pragma warning disable 1591

namespace javax.lang.model.type
{
	public class UnknownTypeException : global::javax.lang.model.UnknownEntityException
	{
		private static readonly global::Caffeine.Jni.JClass clazz;
		private static readonly global::Caffeine.Jni.JConstructor ctor0;
		private static readonly global::Caffeine.Jni.JMethod getArgument_mid0;
		private static readonly global::Caffeine.Jni.JMethod getUnknownType_mid1;

		static UnknownTypeException()
		{
			clazz = global::Caffeine.Jni.JClass.ForName ("javax/lang/model/type/UnknownTypeException");
			// The descriptor takes a TypeMirror and an Object and returns void, which matches the
			// two-argument public constructor.
			ctor0 = clazz.GetConstructor ("(Ljavax/lang/model/type/TypeMirror;Ljava/lang/Object;)V");
			getArgument_mid0 = clazz.GetMethod ("getArgument", "()Ljava/lang/Object;");
			getUnknownType_mid1 = clazz.GetMethod ("getUnknownType", "()Ljavax/lang/model/type/TypeMirror;");
		}
		
		public UnknownTypeException (global::javax.lang.model.type.TypeMirror @arg0, global::java.lang.Object @arg1) : base (ctor0, new object[] { @arg0, @arg1 }) {}

		protected UnknownTypeException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args) {}

		public UnknownTypeException (global::Caffeine.Jni.JObject other) : base (other) {}

		public static global::Caffeine.Jni.JClass JClass {
			get { return clazz; }
		}
		
		/// <summary>
		/// This getter is virtual, so a derived wrapper can override it. The result is wrapped as a
		/// plain java.lang.Object whatever its Java class.
		/// </summary>
		public virtual global::java.lang.Object getArgument ()
		{
			return new global::java.lang.Object (getArgument_mid0.CallObject (this, new object[0]));
		}
		
		public virtual global::javax.lang.model.type.TypeMirror getUnknownType ()
		{
			return new global::javax.lang.model.type.TypeMirrorJNIImpl (getUnknownType_mid1.CallObject (this, new object[0]));
		}

	} /* class UnknownTypeException */
	
}
#pragma warning restore 1591
