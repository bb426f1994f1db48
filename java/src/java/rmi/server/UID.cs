/*
 * Binds java.rmi.server.UID through JNI. It is created with a short, with no arguments, or by
 * wrapping an existing object. write and the static read move an identifier to and from data
 * streams, and equals, hashCode and toString defer to Java.
 */
using System;
using Caffeine.Jni;
namespace java.rmi.server {
	sealed public class UID : java.lang.Object, java.io.Serializable  {
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JMethod write_mid0;
		private static readonly JMethod read_mid1;
		private static readonly JMethod equals_mid2;
		private static readonly JMethod toString_mid3;
		private static readonly JMethod hashCode_mid4;
		static UID() {
			clazz = JClass.ForName("java/rmi/server/UID");
			// The descriptor (S)V takes a Java short, matching the short parameter of the first
			// .NET constructor.
			ctor0 = clazz.GetConstructor("(S)V");
			ctor1 = clazz.GetConstructor("()V");
			write_mid0 = clazz.GetMethod("write", "(Ljava/io/DataOutput;)V");
			// read is static, so it is resolved with GetStaticMethod and later called with a null
			// target.
			read_mid1 = clazz.GetStaticMethod("read", "(Ljava/io/DataInput;)Ljava/rmi/server/UID;");
			equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
		} // UID()
		public UID(short arg0) : base(ctor0, arg0)  {
		}
		public UID() : base(ctor1)  {
		}
		protected UID(JConstructor ctr, params object[] args) : base(ctr, args)  {
		}
		public UID(JObject other) : base(other)  {
		}
		new public static JClass JClass {
			get {
				return clazz;
			}
		}
		/// <summary>
		/// Writes this identifier to the stream. read below rebuilds a UID from data written this
		/// way.
		/// </summary>
		public void write(java.io.DataOutput arg0) {
			write_mid0.CallVoid(this, arg0);
		}
		/// <summary>
		/// Wraps the Java UID that read returns in a new .NET UID.
		/// </summary>
		public static UID read(java.io.DataInput arg0) {
				var rval = new UID(read_mid1.CallObject(null, arg0));
				return rval;
		}
		public override bool equals(java.lang.Object arg0) {
			bool rval = equals_mid2.CallBoolean(this, arg0);
			return rval;
		}
		/// <summary>
		/// The Java string is wrapped, not converted to a .NET string.
		/// </summary>
		public override java.lang.String toString() {
				java.lang.String rval = new java.lang.String(toString_mid3.CallObject(this));
				return rval;
		}
		public override int hashCode() {
			int rval = hashCode_mid4.CallInt(this);
			return rval;
		}
	} // java.rmi.server.UID
}
