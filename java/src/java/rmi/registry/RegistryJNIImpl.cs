/*
 * Wraps an existing Java RMI registry so C# code can list, bind, rebind, look up and unbind names.
 * Each method forwards to the Java method of the same name through a method ID cached in the
 * static constructor. lookup wraps its result as RemoteJNIImpl, and list turns the returned Java
 * string array into a C# array.
 */
using System;
using System.Reflection;

namespace java.rmi.registry
{
	// Generated from: java.rmi.registry.Registry
	public sealed unsafe class RegistryJNIImpl : java.lang.Object, Registry
	{
		static RegistryJNIImpl()
		{
			// The port constant is set from a literal here, not read from the JVM.
			REGISTRY_PORT = 1099;
			clazz = Caffeine.Jni.JClass.ForName("java/rmi/registry/Registry");
			list_mid0 = clazz.GetMethod("list", "()[Ljava/lang/String;");
			rebind_mid1 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/rmi/Remote;)V");
			lookup_mid2 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/rmi/Remote;");
			bind_mid3 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/rmi/Remote;)V");
			unbind_mid4 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
		}

		public RegistryJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		public readonly static int REGISTRY_PORT;
		public static Caffeine.Jni.JClass JClass { get { return clazz; } }

		public java.lang.String[] list()
		{
			// The returned Java String[] reference is wrapped as a JObjectArray, whose Elements
			// become the returned array.
			var arr = new Caffeine.Jni.JObjectArray(list_mid0.CallObject((Caffeine.Jni.JObject)this));
			return (java.lang.String[])(object)((Caffeine.Jni.JArray)arr).Elements;
		}
		public void rebind(java.lang.String arg0, Remote arg1)
		{
			rebind_mid1.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		public Remote lookup(java.lang.String arg0)
		{
			return new RemoteJNIImpl(lookup_mid2.CallObject((Caffeine.Jni.JObject)this, arg0));
		}
		/// <summary>
		/// bind and rebind share the descriptor (String, Remote) returning void; only the Java
		/// method name differs.
		/// </summary>
		public void bind(java.lang.String arg0, Remote arg1)
		{
			bind_mid3.CallVoid((Caffeine.Jni.JObject)this, arg0, arg1);
		}
		public void unbind(java.lang.String arg0)
		{
			unbind_mid4.CallVoid((Caffeine.Jni.JObject)this, arg0);
		}

		static readonly Caffeine.Jni.JClass clazz;
		static readonly Caffeine.Jni.JMethod list_mid0;
		static readonly Caffeine.Jni.JMethod rebind_mid1;
		static readonly Caffeine.Jni.JMethod lookup_mid2;
		static readonly Caffeine.Jni.JMethod bind_mid3;
		static readonly Caffeine.Jni.JMethod unbind_mid4;
	}
}
