/*
 * Presents a Java object that implements java/lang/reflect/TypeVariable as a .NET TypeVariable. It
 * forwards getName, getBounds and getGenericDeclaration through JNI handles cached in the static
 * constructor. Each returned Java reference is wrapped in a matching .NET wrapper.
 */
namespace java.lang.reflect
{
	using global::System;

	using Caffeine.Jni ;

	public sealed class TypeVariableJNIImpl : /* extends */ java.lang.Object , java.lang.reflect.TypeVariable
	{
		private static readonly JClass clazz ;
		private static readonly JMethod getName_mid0 ;
		private static readonly JMethod getBounds_mid1 ;
		private static readonly JMethod getGenericDeclaration_mid2 ;

		static TypeVariableJNIImpl()
		{
			clazz =  JClass.ForName("java/lang/reflect/TypeVariable");

			getName_mid0 =  clazz.GetMethod("getName", "()Ljava/lang/String;");
			getBounds_mid1 =  clazz.GetMethod("getBounds", "()[Ljava/lang/reflect/Type;");
			getGenericDeclaration_mid2 =  clazz.GetMethod("getGenericDeclaration", "()Ljava/lang/reflect/GenericDeclaration;");
		}

		public TypeVariableJNIImpl(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		public java.lang.String getName()
		{
			return new java.lang.String(getName_mid0.CallObject(this));
		}

		public Type[] getBounds()
		{
			// The returned Java Type[] is wrapped as a JObjectArray, and its Elements are cast to
			// TypeJNIImpl[]. Array covariance lets that array be returned as the declared Type[].
			var cliArr = new JObjectArray(getBounds_mid1.CallObject(this));

			return (TypeJNIImpl[]) cliArr.Elements;
		}

		public GenericDeclaration getGenericDeclaration()
		{
			return new GenericDeclarationJNIImpl(getGenericDeclaration_mid2.CallObject(this));
		}

		//----------------------------------------------------------------------

	}
}
