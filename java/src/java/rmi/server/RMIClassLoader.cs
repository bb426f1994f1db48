/*
 * Calls the static methods of java.rmi.server.RMIClassLoader from .NET. The static constructor
 * resolves one static method ID for each Java overload, keyed by its JNI descriptor. Each wrapper
 * passes null as the call target, because a static call has no receiving object. Returned
 * references are wrapped in new proxy objects. ClassLoader and RMIClassLoaderSpi are abstract in
 * Java, so their results are wrapped in the matching JNIImpl class instead.
 */
namespace java.rmi.server
{
	using global::System;
	using global::System.Collections.Generic;
	using global::Caffeine.Jni;

	public class RMIClassLoader : java.lang.Object
	{
		private static readonly JClass clazz;

		static RMIClassLoader()
		{
			clazz = JClass.ForName("java/rmi/server/RMIClassLoader");
			// The four loadClass overloads share one name and differ only by descriptor. For
			// example, "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Class;" picks the
			// two-string form that loadClass(String, String) calls.
			loadClass_mid0 = clazz.GetStaticMethod("loadClass", "(Ljava/lang/String;)Ljava/lang/Class;");
			loadClass_mid1 = clazz.GetStaticMethod("loadClass", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
			loadClass_mid2 = clazz.GetStaticMethod("loadClass", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/Class;");
			loadClass_mid3 = clazz.GetStaticMethod("loadClass", "(Ljava/net/URL;Ljava/lang/String;)Ljava/lang/Class;");
			getClassLoader_mid4 = clazz.GetStaticMethod("getClassLoader", "(Ljava/lang/String;)Ljava/lang/ClassLoader;");
			getClassAnnotation_mid5 = clazz.GetStaticMethod("getClassAnnotation", "(Ljava/lang/Class;)Ljava/lang/String;");
			getDefaultProviderInstance_mid6 = clazz.GetStaticMethod("getDefaultProviderInstance", "()Ljava/rmi/server/RMIClassLoaderSpi;");
			// The "[Ljava/lang/String;" parameter marks a Java String array, which matches the
			// String[] argument of loadProxyClass.
			loadProxyClass_mid7 = clazz.GetStaticMethod("loadProxyClass", "(Ljava/lang/String;[Ljava/lang/String;Ljava/lang/ClassLoader;)Ljava/lang/Class;");
			getSecurityContext_mid8 = clazz.GetStaticMethod("getSecurityContext", "(Ljava/lang/ClassLoader;)Ljava/lang/Object;");
		}

		public static JClass JClass
		{
			get { return clazz; }
		}


		private static readonly JMethod loadClass_mid0;
		public static java.lang.Class loadClass (java.lang.String arg0 )
		{
			// The null first argument fills the receiver slot, which a static call leaves empty.
			// The returned Class reference is wrapped in a new java.lang.Class proxy.
			java.lang.Class __result = new java.lang.Class(loadClass_mid0.CallObject(null, arg0));
			return __result;
		}

		private static readonly JMethod loadClass_mid1;
		public static java.lang.Class loadClass (java.lang.String arg0, java.lang.String arg1, java.lang.ClassLoader arg2 )
		{
			java.lang.Class __result = new java.lang.Class(loadClass_mid1.CallObject(null, arg0, arg1, arg2));
			return __result;
		}

		private static readonly JMethod loadClass_mid2;
		public static java.lang.Class loadClass (java.lang.String arg0, java.lang.String arg1 )
		{
			java.lang.Class __result = new java.lang.Class(loadClass_mid2.CallObject(null, arg0, arg1));
			return __result;
		}

		private static readonly JMethod loadClass_mid3;
		public static java.lang.Class loadClass (java.net.URL arg0, java.lang.String arg1 )
		{
			java.lang.Class __result = new java.lang.Class(loadClass_mid3.CallObject(null, arg0, arg1));
			return __result;
		}

		private static readonly JMethod getClassLoader_mid4;
		public static java.lang.ClassLoader getClassLoader (java.lang.String arg0)
		{
			java.lang.ClassLoader __result = new java.lang.ClassLoaderJNIImpl(getClassLoader_mid4.CallObject(null, arg0));
			return __result;
		}

		private static readonly JMethod getClassAnnotation_mid5;
		public static java.lang.String getClassAnnotation (java.lang.Class arg0 )
		{
			java.lang.String __result = new java.lang.String(getClassAnnotation_mid5.CallObject(null, arg0));
			return __result;
		}

		private static readonly JMethod getDefaultProviderInstance_mid6;
		public static RMIClassLoaderSpi getDefaultProviderInstance ()
		{
			// getDefaultProviderInstance takes no arguments, so CallObject receives only the null
			// target.
			RMIClassLoaderSpi __result = new RMIClassLoaderSpiJNIImpl(getDefaultProviderInstance_mid6.CallObject(null));
			return __result;
		}

		private static readonly JMethod loadProxyClass_mid7;
		public static java.lang.Class loadProxyClass (java.lang.String arg0, java.lang.String[] arg1, java.lang.ClassLoader arg2 )
		{
			java.lang.Class __result = new java.lang.Class(loadProxyClass_mid7.CallObject(null, arg0, arg1, arg2));
			return __result;
		}

		private static readonly JMethod getSecurityContext_mid8;
		public static java.lang.Object getSecurityContext (java.lang.ClassLoader arg0 )
		{
			// The result is wrapped as a plain java.lang.Object, so callers see only the Object
			// members of the returned security context.
			java.lang.Object __result = new java.lang.Object(getSecurityContext_mid8.CallObject(null, arg0));
			return __result;
		}
		protected RMIClassLoader(JConstructor ctr, params object[] args) : 
			base(ctr, args)
		{
		}

		public RMIClassLoader(JObject other) : base(other)
		{
		}
	}
}
