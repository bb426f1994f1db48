/*
 * Wraps a Java object that implements the Watchable interface. Both register overloads pass a
 * watch service and an array of event kinds to Java, and one also passes modifiers. Each wraps the
 * returned reference in a new WatchKeyJNIImpl.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file
{
	public sealed class WatchableJNIImpl : java.lang.Object, Watchable
	{
		private static readonly JClass clazz;
		private static readonly JMethod register_mid0;
		private static readonly JMethod register_mid1;
	
		static WatchableJNIImpl()
		{
			clazz = JClass.ForName("java/nio/file/Watchable");
			// The two handles share the name register and differ only in whether the descriptor
			// has the trailing WatchEvent$Modifier array.
			register_mid0 = clazz.GetMethod("register", "(Ljava/nio/file/WatchService;[Ljava/nio/file/WatchEvent$Kind;[Ljava/nio/file/WatchEvent$Modifier;)Ljava/nio/file/WatchKey;");
			register_mid1 = clazz.GetMethod("register", "(Ljava/nio/file/WatchService;[Ljava/nio/file/WatchEvent$Kind;)Ljava/nio/file/WatchKey;");
		}
		
		public WatchableJNIImpl(JObject other) : base(other)
		{
		}
	
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		public WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1, WatchEvent_Modifier[] arg2)
		{
			WatchKeyJNIImpl _result = new WatchKeyJNIImpl(register_mid0.CallObject(this, arg0, arg1, arg2));
			return _result;
		}

		public WatchKey register(WatchService arg0, WatchEvent_Kind[] arg1)
		{
			WatchKeyJNIImpl _result = new WatchKeyJNIImpl(register_mid1.CallObject(this, arg0, arg1));
			return _result;
		}
	}
}
