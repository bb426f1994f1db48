/*
 * Wraps java/util/zip/DeflaterOutputStream, a filter that compresses data written to another
 * OutputStream. The static constructor looks up six Java constructors and the finish, write, close
 * and flush methods. Each C# method forwards to its Java counterpart on this object. The
 * constructors map one to one onto the Java overloads, passing the stream, Deflater, int and bool
 * through unchanged. Write with only a byte array is not overridden here, so calls to it go to the
 * FilterOutputStream version.
 */
using Caffeine.Jni;
namespace java.util.zip
{
    public class DeflaterOutputStream : java.io.FilterOutputStream
    {
        static DeflaterOutputStream() {
			clazz = JClass.ForName("java/util/zip/DeflaterOutputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;Z)V");
			ctor2 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Deflater;)V");
			// This descriptor lists (OutputStream, Deflater, int, boolean), so the arguments in
			// the matching object array must appear in that order.
			ctor3 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Deflater;IZ)V");
			ctor4 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Deflater;I)V");
			ctor5 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/zip/Deflater;Z)V");
			finish_mid0 = clazz.GetMethod("finish", "()V");
			write_mid1 = clazz.GetMethod("write", "([BII)V");
			write_mid2 = clazz.GetMethod("write", "(I)V");
			close_mid3 = clazz.GetMethod("close", "()V");
			flush_mid4 = clazz.GetMethod("flush", "()V");
		}
		
		static JConstructor ctor0;
		static JConstructor ctor1;
		static JConstructor ctor2;
		static JConstructor ctor3;
		static JConstructor ctor4;
		static JConstructor ctor5;
		/// <summary>
		/// Each constructor uses the JConstructor whose descriptor lists the same parameter types
		/// in the same order. For example, (stream, deflater, 512) uses ctor4.
		/// </summary>
		public DeflaterOutputStream (java.io.OutputStream arg0) : base(ctor0, new object[]{arg0}) {}
		public DeflaterOutputStream (java.io.OutputStream arg0, bool arg1) : base(ctor1, new object[]{arg0, arg1}) {}
		public DeflaterOutputStream (java.io.OutputStream arg0, Deflater arg1) : base(ctor2, new object[]{arg0, arg1}) {}
		public DeflaterOutputStream (java.io.OutputStream arg0, Deflater arg1, int arg2, bool arg3) : base(ctor3, new object[]{arg0, arg1, arg2, arg3}) {}
		public DeflaterOutputStream (java.io.OutputStream arg0, Deflater arg1, int arg2) : base(ctor4, new object[]{arg0, arg1, arg2}) {}
		public DeflaterOutputStream (java.io.OutputStream arg0, Deflater arg1, bool arg2) : base(ctor5, new object[]{arg0, arg1, arg2}) {}
		protected DeflaterOutputStream (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		public DeflaterOutputStream (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod finish_mid0;
		/// <summary>
		/// Virtual so that ZipOutputStream can replace it with a call through its own finish
		/// handle.
		/// </summary>
		public virtual void finish ()
		{
			finish_mid0.CallVoid ((Caffeine.Jni.JObject)this);
		}

		static JMethod write_mid1;
		public override void write (byte[] arg0, int arg1, int arg2)
		{
			JMethod m = write_mid1;
			DeflaterOutputStream t = this;
			object[] jargs = new object[3];
                        jargs [0] = arg0;
                        jargs [1] = arg1;
                        jargs [2] = arg2;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid2;
		/// <summary>
		/// ZipOutputStream does not override this, so its single-byte writes also come through
		/// here.
		/// </summary>
		public override void write (int arg0)
		{
			JMethod m = write_mid2;
			DeflaterOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod close_mid3;
		public override void close ()
		{
			close_mid3.CallVoid ((Caffeine.Jni.JObject)this);
		}

		static JMethod flush_mid4;
		public override void flush ()
		{
			flush_mid4.CallVoid ((Caffeine.Jni.JObject)this);
		}

    }
}
