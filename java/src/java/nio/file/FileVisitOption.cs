/*
 * Wraps the Java FileVisitOption enum and binds its static values and valueOf methods. Both are
 * called with a null target because they belong to the class, not to an instance.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class FileVisitOption : java.lang.Enum
	{
		private static readonly JClass clazz;
		
		private static readonly JMethod values_mid0;
		private static readonly JMethod valueOf_mid1;
		
		static FileVisitOption()
		{
			clazz = JClass.ForName("java/nio/file/FileVisitOption");
			
			values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/FileVisitOption;");
			valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/FileVisitOption;");
		}
		
		protected FileVisitOption (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public FileVisitOption (JObject other) : base (other)
		{
		}
		
		public static FileVisitOption[] values()
		{
			// Wraps the returned Java array reference, then casts its Elements through object to
			// the typed array.
			JObjectArray result = new JObjectArray (values_mid0.CallObject ((JObject) null, new object[0]));
			return (FileVisitOption[]) (object) ((JArray) result).Elements;
		}
		
		public static FileVisitOption valueOf (java.lang.String arg0)
		{
			// Returns a new wrapper around the constant that Java resolves from the given name.
			return new FileVisitOption (valueOf_mid1.CallObject ((JObject) null, new object[] {arg0}));
		}
	}
}
