/*
 * Mirrors the abstract Java class java/io/OutputStream. The static constructor looks up the class,
 * its no-argument constructor and the write, close and flush methods. The virtual methods forward
 * to those Java methods, so a subclass can override each one with a call through its own handle.
 * The single-int write has no body here, so every concrete subclass must supply it.
 */
using System;
using Caffeine.Jni;
namespace java.io
{
    public abstract class OutputStream : java.lang.Object, Closeable, java.lang.AutoCloseable, Flushable
    {
        static OutputStream() {
			clazz = JClass.ForName("java/io/OutputStream");
			ctor0 = clazz.GetConstructor("()V");
			write_mid0 = clazz.GetMethod("write", "([BII)V");
			write_mid1 = clazz.GetMethod("write", "([B)V");
			write_mid2 = clazz.GetMethod("write", "(I)V");
			close_mid3 = clazz.GetMethod("close", "()V");
			flush_mid4 = clazz.GetMethod("flush", "()V");
		}
		
		static JConstructor ctor0;
		public OutputStream () : base(ctor0, new object[]{}) {}
		protected OutputStream (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		/// <summary>
		/// Wraps an existing Java reference, such as one returned by another Java call, without
		/// running a Java constructor.
		/// </summary>
		public OutputStream (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod write_mid0;
		/// <summary>
		/// Passes the array, the offset and the length in Java parameter order, with the two ints
		/// boxed into the argument array.
		/// </summary>
		public virtual void write (byte[] arg0, int arg1, int arg2)
		{
			JMethod m = write_mid0;
			OutputStream t = this;
			object[] jargs = new object[3];
                        jargs [0] = arg0;
                        jargs [1] = arg1;
                        jargs [2] = arg2;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid1;
		public virtual void write (byte[] arg0)
		{
			JMethod m = write_mid1;
			OutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid2;
	/// <summary>
	/// Has no body here; FilterOutputStream supplies the Java call.
	/// </summary>
	public abstract void write (int arg0);
		static JMethod close_mid3;
		public virtual void close ()
		{
			close_mid3.CallVoid ((Caffeine.Jni.JObject)this);
		}

		static JMethod flush_mid4;
		public virtual void flush ()
		{
			flush_mid4.CallVoid ((Caffeine.Jni.JObject)this);
		}

    }
}
