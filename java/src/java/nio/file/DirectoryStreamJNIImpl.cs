/*
 * Presents a Java object that implements java/nio/file/DirectoryStream as a .NET DirectoryStream.
 * It forwards iterator and close through JNI handles resolved once in the static constructor.
 */
namespace java.nio.@file
{
	using System ;

	using Caffeine.Jni ;

	public sealed class DirectoryStreamJNIImpl : /* extends */ java.lang.Object , java.nio.file.DirectoryStream
	{
		private static readonly JClass clazz ;
		private static readonly JMethod iterator_mid0 ;
		private static readonly JMethod close_mid1 ;

		static DirectoryStreamJNIImpl()
		{
			clazz =  JClass.ForName("java/nio/file/DirectoryStream");

			iterator_mid0 =  clazz.GetMethod("iterator", "()Ljava/util/Iterator;");
			close_mid1 =  clazz.GetMethod("close", "()V");
		}

		public DirectoryStreamJNIImpl(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		public java.util.Iterator iterator()
		{
			// Each call invokes the Java iterator method and wraps the returned reference in a
			// fresh IteratorJNIImpl.
			return new java.util.IteratorJNIImpl(iterator_mid0.CallObject(this));
		}

		public void close()
		{
			close_mid1.CallVoid(this);
		}

		//----------------------------------------------------------------------

	}
}
