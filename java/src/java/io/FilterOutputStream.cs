/*
 * Lets C# code use the Java class java/io/FilterOutputStream through JNI. The static constructor
 * looks up the class, its one-argument constructor and the write, close and flush methods. Each
 * instance method then forwards its arguments to the matching Java method on the wrapped object.
 * Bulk writes box their arguments into an object array, while close and flush pass only the
 * target.
 */
using Caffeine.Jni;
namespace java.io
{
    public class FilterOutputStream : OutputStream
    {
        /// <summary>
        /// Runs once before the type is first used, so every handle below is set before a
        /// constructor or method reads it. The signatures are JNI descriptors: ([BII)V means
        /// (byte[], int, int) returning void.
        /// </summary>
        static FilterOutputStream() {
			clazz = JClass.ForName("java/io/FilterOutputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
			write_mid0 = clazz.GetMethod("write", "([BII)V");
			write_mid1 = clazz.GetMethod("write", "([B)V");
			write_mid2 = clazz.GetMethod("write", "(I)V");
			close_mid3 = clazz.GetMethod("close", "()V");
			flush_mid4 = clazz.GetMethod("flush", "()V");
		}
		
		static JConstructor ctor0;
		/// <summary>
		/// Creates a new Java FilterOutputStream that wraps the given stream.
		/// </summary>
		public FilterOutputStream (OutputStream arg0) : base(ctor0, new object[]{arg0}) {}
		protected FilterOutputStream (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		/// <summary>
		/// Wraps an existing Java object reference instead of creating a new object.
		/// </summary>
		public FilterOutputStream (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod write_mid0;
		public override void write (byte[] arg0, int arg1, int arg2)
		{
			JMethod m = write_mid0;
			FilterOutputStream t = this;
			object[] jargs = new object[3];
                        jargs [0] = arg0;
                        jargs [1] = arg1;
                        jargs [2] = arg2;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid1;
		public override void write (byte[] arg0)
		{
			JMethod m = write_mid1;
			FilterOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid2;
		/// <summary>
		/// Gives the single-byte write that OutputStream leaves abstract its first concrete body.
		/// </summary>
		public override void write (int arg0)
		{
			JMethod m = write_mid2;
			FilterOutputStream t = this;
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
