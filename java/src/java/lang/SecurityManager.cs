/*
 * Wraps the Java class java.lang.SecurityManager so C# code can create one, hold one, and call its
 * check methods. A static constructor looks up the Java class, its no-argument constructor and one
 * handle per Java method overload, and stores them in static fields that every instance shares.
 * Each instance method passes this object and its arguments to the matching handle. Where the Java
 * method returns something, the method turns the result into a bool or a new C# wrapper. The C#
 * runtime runs the static constructor before the type is first used, so the handles are always set
 * before any call.
 */
using System;
using Caffeine.Jni;

namespace java.lang
{
	public class SecurityManager : Object
	{
		/// <summary>
		/// Handle to the Java class; every handle below is looked up from it.
		/// </summary>
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod checkPackageAccess_mid0;
		private static readonly JMethod checkMemberAccess_mid1;
		/// <summary>
		/// These two handles share the name checkPermission. Only their descriptors in the static
		/// constructor tell them apart, so each C# overload must keep using the right one.
		/// </summary>
		private static readonly JMethod checkPermission_mid2;
		private static readonly JMethod checkPermission_mid3;
		private static readonly JMethod checkCreateClassLoader_mid4;
		private static readonly JMethod checkPropertiesAccess_mid5;
		private static readonly JMethod checkPropertyAccess_mid6;
		private static readonly JMethod getThreadGroup_mid7;
		private static readonly JMethod checkAccess_mid8;
		private static readonly JMethod checkAccess_mid9;
		private static readonly JMethod checkExit_mid10;
		private static readonly JMethod checkLink_mid11;
		private static readonly JMethod checkRead_mid12;
		private static readonly JMethod checkRead_mid13;
		private static readonly JMethod checkRead_mid14;
		private static readonly JMethod checkWrite_mid15;
		private static readonly JMethod checkWrite_mid16;
		private static readonly JMethod checkDelete_mid17;
		private static readonly JMethod checkExec_mid18;
		private static readonly JMethod checkConnect_mid19;
		private static readonly JMethod checkConnect_mid20;
		private static readonly JMethod checkSetFactory_mid21;
		private static readonly JMethod checkAccept_mid22;
		private static readonly JMethod checkListen_mid23;
		private static readonly JMethod checkAwtEventQueueAccess_mid24;
		private static readonly JMethod checkTopLevelWindow_mid25;
		private static readonly JMethod checkSecurityAccess_mid26;
		private static readonly JMethod checkSystemClipboardAccess_mid27;
		private static readonly JMethod checkMulticast_mid28;
		private static readonly JMethod checkMulticast_mid29;
		private static readonly JMethod checkPrintJobAccess_mid30;
		private static readonly JMethod checkPackageDefinition_mid31;
		private static readonly JMethod getInCheck_mid32;
		private static readonly JMethod getSecurityContext_mid33;
	
		static SecurityManager()
		{
			clazz = JClass.ForName("java/lang/SecurityManager");
			ctor0 = clazz.GetConstructor("()V");
			checkPackageAccess_mid0 = clazz.GetMethod("checkPackageAccess", "(Ljava/lang/String;)V");
			checkMemberAccess_mid1 = clazz.GetMethod("checkMemberAccess", "(Ljava/lang/Class;I)V");
			checkPermission_mid2 = clazz.GetMethod("checkPermission", "(Ljava/security/Permission;Ljava/lang/Object;)V");
			checkPermission_mid3 = clazz.GetMethod("checkPermission", "(Ljava/security/Permission;)V");
			checkCreateClassLoader_mid4 = clazz.GetMethod("checkCreateClassLoader", "()V");
			checkPropertiesAccess_mid5 = clazz.GetMethod("checkPropertiesAccess", "()V");
			checkPropertyAccess_mid6 = clazz.GetMethod("checkPropertyAccess", "(Ljava/lang/String;)V");
			getThreadGroup_mid7 = clazz.GetMethod("getThreadGroup", "()Ljava/lang/ThreadGroup;");
			checkAccess_mid8 = clazz.GetMethod("checkAccess", "(Ljava/lang/ThreadGroup;)V");
			checkAccess_mid9 = clazz.GetMethod("checkAccess", "(Ljava/lang/Thread;)V");
			checkExit_mid10 = clazz.GetMethod("checkExit", "(I)V");
			checkLink_mid11 = clazz.GetMethod("checkLink", "(Ljava/lang/String;)V");
			checkRead_mid12 = clazz.GetMethod("checkRead", "(Ljava/lang/String;)V");
			checkRead_mid13 = clazz.GetMethod("checkRead", "(Ljava/lang/String;Ljava/lang/Object;)V");
			checkRead_mid14 = clazz.GetMethod("checkRead", "(Ljava/io/FileDescriptor;)V");
			checkWrite_mid15 = clazz.GetMethod("checkWrite", "(Ljava/io/FileDescriptor;)V");
			checkWrite_mid16 = clazz.GetMethod("checkWrite", "(Ljava/lang/String;)V");
			checkDelete_mid17 = clazz.GetMethod("checkDelete", "(Ljava/lang/String;)V");
			checkExec_mid18 = clazz.GetMethod("checkExec", "(Ljava/lang/String;)V");
			checkConnect_mid19 = clazz.GetMethod("checkConnect", "(Ljava/lang/String;I)V");
			checkConnect_mid20 = clazz.GetMethod("checkConnect", "(Ljava/lang/String;ILjava/lang/Object;)V");
			checkSetFactory_mid21 = clazz.GetMethod("checkSetFactory", "()V");
			checkAccept_mid22 = clazz.GetMethod("checkAccept", "(Ljava/lang/String;I)V");
			checkListen_mid23 = clazz.GetMethod("checkListen", "(I)V");
			checkAwtEventQueueAccess_mid24 = clazz.GetMethod("checkAwtEventQueueAccess", "()V");
			checkTopLevelWindow_mid25 = clazz.GetMethod("checkTopLevelWindow", "(Ljava/lang/Object;)Z");
			checkSecurityAccess_mid26 = clazz.GetMethod("checkSecurityAccess", "(Ljava/lang/String;)V");
			checkSystemClipboardAccess_mid27 = clazz.GetMethod("checkSystemClipboardAccess", "()V");
			checkMulticast_mid28 = clazz.GetMethod("checkMulticast", "(Ljava/net/InetAddress;B)V");
			checkMulticast_mid29 = clazz.GetMethod("checkMulticast", "(Ljava/net/InetAddress;)V");
			checkPrintJobAccess_mid30 = clazz.GetMethod("checkPrintJobAccess", "()V");
			checkPackageDefinition_mid31 = clazz.GetMethod("checkPackageDefinition", "(Ljava/lang/String;)V");
			getInCheck_mid32 = clazz.GetMethod("getInCheck", "()Z");
			getSecurityContext_mid33 = clazz.GetMethod("getSecurityContext", "()Ljava/lang/Object;");
		}
		
		/// <summary>
		/// Creates a new Java SecurityManager through the no-argument constructor handle.
		/// </summary>
		public SecurityManager() :  base(ctor0)
		{
		}
		
		/// <summary>
		/// Lets a subclass create its Java object through its own constructor handle and arguments;
		/// RMISecurityManager uses this to build its own class instead of this one.
		/// </summary>
		protected SecurityManager(JConstructor ctr, params object[] args) :  base(ctr, args)
		{
		}
	
		/// <summary>
		/// Wraps a Java object that already exists instead of creating one.
		/// </summary>
		public SecurityManager(JObject other) : base(other)
		{
		}
	
		/// <summary>
		/// Exposes the shared class handle from the static constructor.
		/// </summary>
		public static JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		
		/// <summary>
		/// Like the other void check methods below, it only forwards this object and the argument
		/// to its handle; no checking is done on the C# side.
		/// </summary>
		public virtual void checkPackageAccess(String arg0)
		{
			checkPackageAccess_mid0.CallVoid(this, arg0);
		}

		public virtual void checkMemberAccess(Class arg0, int arg1)
		{
			checkMemberAccess_mid1.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// The two-argument overload; the one-argument form below uses a separate handle.
		/// </summary>
		public virtual void checkPermission(java.security.Permission arg0, Object arg1)
		{
			checkPermission_mid2.CallVoid(this, arg0, arg1);
		}

		public virtual void checkPermission(java.security.Permission arg0)
		{
			checkPermission_mid3.CallVoid(this, arg0);
		}

		public virtual void checkCreateClassLoader()
		{
			checkCreateClassLoader_mid4.CallVoid(this);
		}

		public virtual void checkPropertiesAccess()
		{
			checkPropertiesAccess_mid5.CallVoid(this);
		}

		public virtual void checkPropertyAccess(String arg0)
		{
			checkPropertyAccess_mid6.CallVoid(this, arg0);
		}

		/// <summary>
		/// Wraps the Java result in a new ThreadGroup on every call, so two calls give two separate
		/// C# wrapper objects.
		/// </summary>
		public virtual ThreadGroup getThreadGroup()
		{
			ThreadGroup _result = new ThreadGroup(getThreadGroup_mid7.CallObject(this));
			return _result;
		}

		public virtual void checkAccess(ThreadGroup arg0)
		{
			checkAccess_mid8.CallVoid(this, arg0);
		}

		public virtual void checkAccess(Thread arg0)
		{
			checkAccess_mid9.CallVoid(this, arg0);
		}

		public virtual void checkExit(int arg0)
		{
			checkExit_mid10.CallVoid(this, arg0);
		}

		public virtual void checkLink(String arg0)
		{
			checkLink_mid11.CallVoid(this, arg0);
		}

		public virtual void checkRead(String arg0)
		{
			checkRead_mid12.CallVoid(this, arg0);
		}

		/// <summary>
		/// Uses the handle whose descriptor takes a String and an Object, which is separate from
		/// the String-only and FileDescriptor overloads.
		/// </summary>
		public virtual void checkRead(String arg0, Object arg1)
		{
			checkRead_mid13.CallVoid(this, arg0, arg1);
		}

		public virtual void checkRead(java.io.FileDescriptor arg0)
		{
			checkRead_mid14.CallVoid(this, arg0);
		}

		public virtual void checkWrite(java.io.FileDescriptor arg0)
		{
			checkWrite_mid15.CallVoid(this, arg0);
		}

		public virtual void checkWrite(String arg0)
		{
			checkWrite_mid16.CallVoid(this, arg0);
		}

		public virtual void checkDelete(String arg0)
		{
			checkDelete_mid17.CallVoid(this, arg0);
		}

		public virtual void checkExec(String arg0)
		{
			checkExec_mid18.CallVoid(this, arg0);
		}

		public virtual void checkConnect(String arg0, int arg1)
		{
			checkConnect_mid19.CallVoid(this, arg0, arg1);
		}

		/// <summary>
		/// Adds an Object argument to the two-argument form and has its own handle, whose
		/// descriptor ends in ILjava/lang/Object;)V.
		/// </summary>
		public virtual void checkConnect(String arg0, int arg1, Object arg2)
		{
			checkConnect_mid20.CallVoid(this, arg0, arg1, arg2);
		}

		public virtual void checkSetFactory()
		{
			checkSetFactory_mid21.CallVoid(this);
		}

		public virtual void checkAccept(String arg0, int arg1)
		{
			checkAccept_mid22.CallVoid(this, arg0, arg1);
		}

		public virtual void checkListen(int arg0)
		{
			checkListen_mid23.CallVoid(this, arg0);
		}

		public virtual void checkAwtEventQueueAccess()
		{
			checkAwtEventQueueAccess_mid24.CallVoid(this);
		}

		/// <summary>
		/// Unlike the check methods around it, returns a value: the descriptor ends in Z, so the
		/// Java boolean is read through CallBoolean.
		/// </summary>
		public virtual bool checkTopLevelWindow(Object arg0)
		{
			bool _result = checkTopLevelWindow_mid25.CallBoolean(this, arg0);
			return _result;
		}

		public virtual void checkSecurityAccess(String arg0)
		{
			checkSecurityAccess_mid26.CallVoid(this, arg0);
		}

		public virtual void checkSystemClipboardAccess()
		{
			checkSystemClipboardAccess_mid27.CallVoid(this);
		}

		/// <summary>
		/// arg1 fills the B (byte) slot of the descriptor.
		/// </summary>
		public virtual void checkMulticast(java.net.InetAddress arg0, byte arg1)
		{
			checkMulticast_mid28.CallVoid(this, arg0, arg1);
		}

		public virtual void checkMulticast(java.net.InetAddress arg0)
		{
			checkMulticast_mid29.CallVoid(this, arg0);
		}

		public virtual void checkPrintJobAccess()
		{
			checkPrintJobAccess_mid30.CallVoid(this);
		}

		public virtual void checkPackageDefinition(String arg0)
		{
			checkPackageDefinition_mid31.CallVoid(this, arg0);
		}

		public virtual bool getInCheck()
		{
			bool _result = getInCheck_mid32.CallBoolean(this);
			return _result;
		}

		/// <summary>
		/// Wraps the returned Java reference in a new plain Object wrapper, not a more specific
		/// type.
		/// </summary>
		public virtual Object getSecurityContext()
		{
			Object _result = new Object(getSecurityContext_mid33.CallObject(this));
			return _result;
		}
	}
}
