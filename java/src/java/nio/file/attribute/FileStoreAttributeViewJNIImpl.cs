/*
 * Presents a Java object that implements java/nio/file/attribute/FileStoreAttributeView as a .NET
 * object. Its one mapped method, name, calls the Java method through a handle cached in the static
 * constructor and wraps the returned string.
 */
namespace java.nio.@file.attribute
{
	using System ;

	using Caffeine.Jni ;

	public sealed class FileStoreAttributeViewJNIImpl : /* extends */ java.lang.Object , java.nio.file.attribute.FileStoreAttributeView
	{
		private static readonly JClass clazz ;
		private static readonly JMethod name_mid0 ;

		static FileStoreAttributeViewJNIImpl()
		{
			clazz =  JClass.ForName("java/nio/file/attribute/FileStoreAttributeView");

			name_mid0 =  clazz.GetMethod("name", "()Ljava/lang/String;");
		}

		public FileStoreAttributeViewJNIImpl(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		public java.lang.String name()
		{
			return new java.lang.String(name_mid0.CallObject(this));
		}

		//----------------------------------------------------------------------

	}
}
