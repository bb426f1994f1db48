/*
 * Presents a Java object that implements DirectoryStream$Filter as a .NET DirectoryStream_Filter.
 * Its accept method passes its argument to the Java method and returns the Java boolean.
 */
namespace java.nio.@file
{
	using System ;

	using Caffeine.Jni ;

	public sealed class DirectoryStream_FilterJNIImpl : /* extends */ java.lang.Object , java.nio.file.DirectoryStream_Filter
	{
		private static readonly JClass clazz ;
		private static readonly JMethod accept_mid0 ;

		static DirectoryStream_FilterJNIImpl()
		{
			// In the JVM class name, '$' separates the nested Filter interface from its enclosing
			// DirectoryStream.
			clazz =  JClass.ForName("java/nio/file/DirectoryStream$Filter");

			accept_mid0 =  clazz.GetMethod("accept", "(Ljava/lang/Object;)Z");
		}

		public DirectoryStream_FilterJNIImpl(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		public bool accept(java.lang.Object arg0)
		{
			return accept_mid0.CallBoolean(this, arg0);
		}

		//----------------------------------------------------------------------

	}
}
