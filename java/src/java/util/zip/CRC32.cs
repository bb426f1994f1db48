/*
 * Exposes a Java CRC32 checksum object to C#. Every call goes across JNI to the Java instance,
 * which holds the running checksum state. Callers feed data with the update overloads, read the
 * current value with getValue and clear it with reset.
 */
using System;
using Caffeine.Jni;

namespace java.util.zip
{
    //package java.util.zip

    public class CRC32 : java.lang.Object, Checksum
    {

		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JMethod getValue_mid0, reset_mid1, update_mid2, update_mid3, update_mid4;

		static CRC32() {
			clazz = JClass.ForName("java/util/zip/CRC32");
			ctor0 = clazz.GetConstructor("()V");
			getValue_mid0 = clazz.GetMethod("getValue", "()J");
			reset_mid1 = clazz.GetMethod("reset", "()V");
			// The three update overloads differ only by JNI descriptor: (I)V takes one int,
			// ([BII)V takes an array with an offset and a length, and ([B)V takes a whole array.
			update_mid2 = clazz.GetMethod("update", "(I)V");
			update_mid3 = clazz.GetMethod("update", "([BII)V");
			update_mid4 = clazz.GetMethod("update", "([B)V");

		}

		/// <summary>
		/// Creates a new Java CRC32 through the "()V" no-argument constructor handle.
		/// </summary>
		public CRC32() : base(ctor0) { }
		protected CRC32(JConstructor ctr, params object[] args) : base(ctr, args) {}

		public CRC32 (JObject other) : base(other) { }

		public static JClass JClass
		{
			get { return clazz; }
		}

	public virtual long getValue(){
		return getValue_mid0.CallLong (this);
	}

	public virtual void reset(){
		reset_mid1.CallVoid (this);
	}

	public virtual void update(int arg0){
		update_mid2.CallVoid(this, arg0);
	}

	public virtual void update(byte[] arg0, int arg1, int arg2){
		update_mid3.CallVoid(this, arg0, arg1, arg2);
	}

	public virtual void update(byte[] arg0){
		update_mid4.CallVoid(this, arg0);
	}


	}
}
