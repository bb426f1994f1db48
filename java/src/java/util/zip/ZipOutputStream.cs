/*
 * Wraps java/util/zip/ZipOutputStream so archives can be written through JNI. The static
 * constructor looks up the class, two constructors, and the entry, option, write, close and finish
 * methods. Each C# method forwards its arguments to the Java object. In the Java API, putNextEntry
 * opens an entry, write fills it and closeEntry ends it, and finish or close completes the
 * archive. The single-byte write and flush come from DeflaterOutputStream.
 */
using System;
using Caffeine.Jni;
namespace java.util.zip
{
    public class ZipOutputStream : DeflaterOutputStream
    {
        static ZipOutputStream() {
			clazz = JClass.ForName("java/util/zip/ZipOutputStream");
			// STORED and DEFLATED are set here in C# and are not read from the Java class. They
			// are the ZIP compression method codes that setMethod takes.
			STORED = 0;
			DEFLATED = 8;
			ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/nio/charset/Charset;)V");
			setComment_mid0 = clazz.GetMethod("setComment", "(Ljava/lang/String;)V");
			setMethod_mid1 = clazz.GetMethod("setMethod", "(I)V");
			setLevel_mid2 = clazz.GetMethod("setLevel", "(I)V");
			closeEntry_mid3 = clazz.GetMethod("closeEntry", "()V");
			putNextEntry_mid4 = clazz.GetMethod("putNextEntry", "(Ljava/util/zip/ZipEntry;)V");
			write_mid5 = clazz.GetMethod("write", "([BII)V");
			close_mid6 = clazz.GetMethod("close", "()V");
			finish_mid7 = clazz.GetMethod("finish", "()V");
		}
		
		public static readonly int STORED;
		public static readonly int DEFLATED;
		
		static JConstructor ctor0;
		static JConstructor ctor1;
		public ZipOutputStream (java.io.OutputStream arg0) : base(ctor0, new object[]{arg0}) {}
		/// <summary>
		/// Passes a Java Charset, which the Java stream uses to encode entry names and comments.
		/// </summary>
		public ZipOutputStream (java.io.OutputStream arg0, java.nio.charset.Charset arg1) : base(ctor1, new object[]{arg0, arg1}) {}
		protected ZipOutputStream (Caffeine.Jni.JConstructor ctr, params object [] args) : base(ctr, args) {}
		
		public ZipOutputStream (Caffeine.Jni.JObject other) : base(other) {}
		
		static JClass clazz;
		public static JClass JClass {get {return clazz;}}

		static JMethod setComment_mid0;
		public virtual void setComment (java.lang.String arg0)
		{
			JMethod m = setComment_mid0;
			ZipOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod setMethod_mid1;
		/// <summary>
		/// Forwards the int unchanged, so callers pass STORED or DEFLATED from above.
		/// </summary>
		public virtual void setMethod (int arg0)
		{
			JMethod m = setMethod_mid1;
			ZipOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod setLevel_mid2;
		public virtual void setLevel (int arg0)
		{
			JMethod m = setLevel_mid2;
			ZipOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod closeEntry_mid3;
		public virtual void closeEntry ()
		{
			closeEntry_mid3.CallVoid ((Caffeine.Jni.JObject)this);
		}

		static JMethod putNextEntry_mid4;
		/// <summary>
		/// Starts a new entry from the given ZipEntry. Later writes go into this entry until
		/// closeEntry or the next putNextEntry.
		/// </summary>
		public virtual void putNextEntry (ZipEntry arg0)
		{
			JMethod m = putNextEntry_mid4;
			ZipOutputStream t = this;
			object[] jargs = new object[1];
                        jargs [0] = arg0;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod write_mid5;
		public override void write (byte[] arg0, int arg1, int arg2)
		{
			JMethod m = write_mid5;
			ZipOutputStream t = this;
			object[] jargs = new object[3];
                        jargs [0] = arg0;
                        jargs [1] = arg1;
                        jargs [2] = arg2;
			m.CallVoid ((Caffeine.Jni.JObject)t, jargs);
		}

		static JMethod close_mid6;
		public override void close ()
		{
			close_mid6.CallVoid ((Caffeine.Jni.JObject)this);
		}

		static JMethod finish_mid7;
		/// <summary>
		/// Overrides DeflaterOutputStream.finish so that the finish handle looked up on the ZIP
		/// class is used.
		/// </summary>
		public override void finish ()
		{
			finish_mid7.CallVoid ((Caffeine.Jni.JObject)this);
		}

    }
}
