/*
 * Exposes java/lang/ThreadGroup to .NET. Each method forwards to the Java object behind this
 * wrapper through a JNI method handle. Java results come back as .NET primitives or are wrapped in
 * new .NET wrapper objects. The class, constructor and method handles are all resolved together in
 * the static constructor, so every instance and subclass shares one set of handles before any
 * member runs. An instance is either created in the JVM through one of the two public constructors
 * or attached to a Java reference that already exists.
 */
namespace java.lang
{
	using global::System;

	using Caffeine.Jni ;

	public class ThreadGroup : /* extends */ java.lang.Object , java.lang.Thread.UncaughtExceptionHandler
	{
		private static readonly JClass clazz ;
		private static readonly JConstructor ctor0 ;
		private static readonly JConstructor ctor1 ;
		private static readonly JMethod uncaughtException_mid0 ;
		private static readonly JMethod getName_mid1 ;
		private static readonly JMethod getParent_mid2 ;
		private static readonly JMethod setDaemon_mid3 ;
		private static readonly JMethod activeCount_mid4 ;
		private static readonly JMethod checkAccess_mid5 ;
		private static readonly JMethod destroy_mid6 ;
		private static readonly JMethod enumerate_mid7 ;
		private static readonly JMethod enumerate_mid8 ;
		private static readonly JMethod enumerate_mid9 ;
		private static readonly JMethod enumerate_mid10 ;
		private static readonly JMethod getMaxPriority_mid11 ;
		private static readonly JMethod interrupt_mid12 ;
		private static readonly JMethod isDaemon_mid13 ;
		private static readonly JMethod resume_mid14 ;
		private static readonly JMethod stop_mid15 ;
		private static readonly JMethod suspend_mid16 ;
		private static readonly JMethod activeGroupCount_mid17 ;
		private static readonly JMethod allowThreadSuspension_mid18 ;
		private static readonly JMethod isDestroyed_mid19 ;
		private static readonly JMethod list_mid20 ;
		private static readonly JMethod parentOf_mid21 ;
		private static readonly JMethod setMaxPriority_mid22 ;
		private static readonly JMethod toString_mid23 ;

		/// <summary>
		/// Signatures are JNI descriptors. For example, "([Ljava/lang/Thread;Z)I" takes a Thread
		/// array and a boolean and returns an int, and this is how the four enumerate overloads are
		/// told apart.
		/// </summary>
		static ThreadGroup()
		{
			clazz =  JClass.ForName("java/lang/ThreadGroup");

			ctor0 =  clazz.GetConstructor("(Ljava/lang/ThreadGroup;Ljava/lang/String;)V");
			ctor1 =  clazz.GetConstructor("(Ljava/lang/String;)V");
			uncaughtException_mid0 =  clazz.GetMethod("uncaughtException", "(Ljava/lang/Thread;Ljava/lang/Throwable;)V");
			getName_mid1 =  clazz.GetMethod("getName", "()Ljava/lang/String;");
			getParent_mid2 =  clazz.GetMethod("getParent", "()Ljava/lang/ThreadGroup;");
			setDaemon_mid3 =  clazz.GetMethod("setDaemon", "(Z)V");
			activeCount_mid4 =  clazz.GetMethod("activeCount", "()I");
			checkAccess_mid5 =  clazz.GetMethod("checkAccess", "()V");
			destroy_mid6 =  clazz.GetMethod("destroy", "()V");
			enumerate_mid7 =  clazz.GetMethod("enumerate", "([Ljava/lang/ThreadGroup;)I");
			enumerate_mid8 =  clazz.GetMethod("enumerate", "([Ljava/lang/ThreadGroup;Z)I");
			enumerate_mid9 =  clazz.GetMethod("enumerate", "([Ljava/lang/Thread;Z)I");
			enumerate_mid10 =  clazz.GetMethod("enumerate", "([Ljava/lang/Thread;)I");
			getMaxPriority_mid11 =  clazz.GetMethod("getMaxPriority", "()I");
			interrupt_mid12 =  clazz.GetMethod("interrupt", "()V");
			isDaemon_mid13 =  clazz.GetMethod("isDaemon", "()Z");
			resume_mid14 =  clazz.GetMethod("resume", "()V");
			stop_mid15 =  clazz.GetMethod("stop", "()V");
			suspend_mid16 =  clazz.GetMethod("suspend", "()V");
			activeGroupCount_mid17 =  clazz.GetMethod("activeGroupCount", "()I");
			allowThreadSuspension_mid18 =  clazz.GetMethod("allowThreadSuspension", "(Z)Z");
			isDestroyed_mid19 =  clazz.GetMethod("isDestroyed", "()Z");
			list_mid20 =  clazz.GetMethod("list", "()V");
			parentOf_mid21 =  clazz.GetMethod("parentOf", "(Ljava/lang/ThreadGroup;)Z");
			setMaxPriority_mid22 =  clazz.GetMethod("setMaxPriority", "(I)V");
			toString_mid23 =  clazz.GetMethod("toString", "()Ljava/lang/String;");
		}

		/// <summary>
		/// Creates a new Java ThreadGroup named arg1 under the parent group arg0, using the
		/// constructor with the (ThreadGroup, String) descriptor.
		/// </summary>
		public ThreadGroup(ThreadGroup arg0, String arg1) : base(ctor0, arg0, arg1) {}

		/// <summary>
		/// Creates a Java ThreadGroup from a name alone, and the Java constructor picks the parent
		/// group.
		/// </summary>
		public ThreadGroup(String arg0) : base(ctor1, arg0) {}

		/// <summary>
		/// Lets subclasses pass their own constructor handle and arguments straight through to the
		/// base wrapper.
		/// </summary>
		protected ThreadGroup(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Attaches to a Java ThreadGroup reference that already exists, without creating a new
		/// Java object.
		/// </summary>
		public ThreadGroup(JObject other) : base(other) {}

		public static JClass JClass
		{
			get { return clazz; }
		}

		/// <summary>
		/// The method is virtual so a .NET subclass can override it, but the base body always
		/// forwards to the Java method.
		/// </summary>
		public virtual void uncaughtException(Thread arg0, java.lang.Throwable arg1)
		{
			uncaughtException_mid0.CallVoid(this, arg0, arg1);
		}

		public String getName()
		{
			return new String(getName_mid1.CallObject(this));
		}

		public ThreadGroup getParent()
		{
			// The returned reference is wrapped in a new ThreadGroup on each call, so two calls
			// give distinct .NET objects even when the Java parent is the same.
			return new ThreadGroup(getParent_mid2.CallObject(this));
		}

		public void setDaemon(bool arg0)
		{
			setDaemon_mid3.CallVoid(this, arg0);
		}

		public virtual int activeCount()
		{
			return activeCount_mid4.CallInt(this);
		}

		public void checkAccess()
		{
			checkAccess_mid5.CallVoid(this);
		}

		public void destroy()
		{
			destroy_mid6.CallVoid(this);
		}

		/// <summary>
		/// The array is wrapped in an explicit object[] on purpose. Otherwise C# array covariance
		/// would pass the ThreadGroup[] itself as the params argument list, spreading its elements
		/// out as separate JNI arguments.
		/// </summary>
		public virtual int enumerate(ThreadGroup[] arg0)
		{
			return enumerate_mid7.CallInt(this, new object[] { arg0 });
		}

		/// <summary>
		/// With two arguments, the array and the boolean together form the params array, so no
		/// extra wrapping is needed.
		/// </summary>
		public virtual int enumerate(ThreadGroup[] arg0, bool arg1)
		{
			return enumerate_mid8.CallInt(this, arg0, arg1);
		}

		public virtual int enumerate(Thread[] arg0, bool arg1)
		{
			return enumerate_mid9.CallInt(this, arg0, arg1);
		}

		/// <summary>
		/// Uses the same explicit object[] wrapping as the single-array ThreadGroup[] overload, for
		/// the same params-covariance reason.
		/// </summary>
		public virtual int enumerate(Thread[] arg0)
		{
			return enumerate_mid10.CallInt(this, new object[] { arg0 });
		}

		public int getMaxPriority()
		{
			return getMaxPriority_mid11.CallInt(this);
		}

		public void interrupt()
		{
			interrupt_mid12.CallVoid(this);
		}

		public bool isDaemon()
		{
			return isDaemon_mid13.CallBoolean(this);
		}

		public void resume()
		{
			resume_mid14.CallVoid(this);
		}

		public void stop()
		{
			stop_mid15.CallVoid(this);
		}

		public void suspend()
		{
			suspend_mid16.CallVoid(this);
		}

		public virtual int activeGroupCount()
		{
			return activeGroupCount_mid17.CallInt(this);
		}

		public virtual bool allowThreadSuspension(bool arg0)
		{
			return allowThreadSuspension_mid18.CallBoolean(this, arg0);
		}

		public virtual bool isDestroyed()
		{
			return isDestroyed_mid19.CallBoolean(this);
		}

		public virtual void list()
		{
			list_mid20.CallVoid(this);
		}

		public bool parentOf(ThreadGroup arg0)
		{
			return parentOf_mid21.CallBoolean(this, arg0);
		}

		public void setMaxPriority(int arg0)
		{
			setMaxPriority_mid22.CallVoid(this, arg0);
		}

		/// <summary>
		/// Overrides the base toString by calling Java's ThreadGroup.toString through this class's
		/// own handle.
		/// </summary>
		public override String toString()
		{
			return new String(toString_mid23.CallObject(this));
		}

		//----------------------------------------------------------------------

	}
}
