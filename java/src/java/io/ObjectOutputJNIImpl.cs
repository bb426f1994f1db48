/*
 * Lets C# write through any Java object that implements java.io.ObjectOutput. The method IDs are
 * resolved on the interface, so each call dispatches to whatever implementation the wrapped object
 * has. The only constructor wraps an existing reference, and no Java object is created here. Each
 * method forwards its arguments unchanged to the Java method with the matching descriptor.
 */
#pragma warning disable 1591 // disable warnings about missing comments

using System;

using Caffeine.Annotations;
using Caffeine.Jni;

namespace java.io
{
	public sealed class ObjectOutputJNIImpl : java.lang.Object, ObjectOutput, DataOutput, java.lang.AutoCloseable
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod write_mid0;
		private static readonly Caffeine.Jni.JMethod write_mid1;
		private static readonly Caffeine.Jni.JMethod write_mid2;
		private static readonly Caffeine.Jni.JMethod writeObject_mid3;
		private static readonly Caffeine.Jni.JMethod close_mid4;
		private static readonly Caffeine.Jni.JMethod flush_mid5;
		private static readonly Caffeine.Jni.JMethod writeInt_mid6;
		private static readonly Caffeine.Jni.JMethod writeBytes_mid7;
		private static readonly Caffeine.Jni.JMethod writeChar_mid8;
		private static readonly Caffeine.Jni.JMethod writeUTF_mid9;
		private static readonly Caffeine.Jni.JMethod writeFloat_mid10;
		private static readonly Caffeine.Jni.JMethod writeBoolean_mid11;
		private static readonly Caffeine.Jni.JMethod writeByte_mid12;
		private static readonly Caffeine.Jni.JMethod writeDouble_mid13;
		private static readonly Caffeine.Jni.JMethod writeLong_mid14;
		private static readonly Caffeine.Jni.JMethod writeShort_mid15;
		private static readonly Caffeine.Jni.JMethod writeChars_mid16;

		static ObjectOutputJNIImpl()
		{
			// Resolving IDs on the interface rather than on a concrete class is what lets one
			// wrapper serve every implementation; a JNI call through such an ID still reaches the
			// object's own override.
			clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectOutput");
			write_mid0 = clazz.GetMethod("write", "([B)V");
			write_mid1 = clazz.GetMethod("write", "(I)V");
			write_mid2 = clazz.GetMethod("write", "([BII)V");
			writeObject_mid3 = clazz.GetMethod("writeObject", "(Ljava/lang/Object;)V");
			close_mid4 = clazz.GetMethod("close", "()V");
			flush_mid5 = clazz.GetMethod("flush", "()V");
			writeInt_mid6 = clazz.GetMethod("writeInt", "(I)V");
			writeBytes_mid7 = clazz.GetMethod("writeBytes", "(Ljava/lang/String;)V");
			writeChar_mid8 = clazz.GetMethod("writeChar", "(I)V");
			writeUTF_mid9 = clazz.GetMethod("writeUTF", "(Ljava/lang/String;)V");
			writeFloat_mid10 = clazz.GetMethod("writeFloat", "(F)V");
			writeBoolean_mid11 = clazz.GetMethod("writeBoolean", "(Z)V");
			writeByte_mid12 = clazz.GetMethod("writeByte", "(I)V");
			writeDouble_mid13 = clazz.GetMethod("writeDouble", "(D)V");
			writeLong_mid14 = clazz.GetMethod("writeLong", "(J)V");
			writeShort_mid15 = clazz.GetMethod("writeShort", "(I)V");
			writeChars_mid16 = clazz.GetMethod("writeChars", "(Ljava/lang/String;)V");
		}

		public ObjectOutputJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass
		{
			get { return clazz; }
		}

		public void write(byte[] arg0)
		{
			write_mid0.CallVoid(this, arg0);
		}

		public void write(int arg0)
		{
			// Java writes only the low eight bits of arg0, so write(0x1FF) emits the single byte
			// 0xFF.
			write_mid1.CallVoid(this, arg0);
		}

		public void write(byte[] arg0, int arg1, int arg2)
		{
			write_mid2.CallVoid(this, arg0, arg1, arg2);
		}

		public void writeObject(java.lang.Object arg0)
		{
			// Serializes arg0 on the Java side; its Java class must be serializable or the Java
			// call throws.
			writeObject_mid3.CallVoid(this, arg0);
		}

		public void close()
		{
			close_mid4.CallVoid(this);
		}

		public void flush()
		{
			// Pushes any buffered bytes through to the underlying Java stream.
			flush_mid5.CallVoid(this);
		}

		public void writeInt(int arg0)
		{
			writeInt_mid6.CallVoid(this, arg0);
		}

		public void writeBytes(java.lang.String arg0)
		{
			// Writes only the low byte of each char. For example, "AB" becomes 2 bytes, against 4
			// from writeChars and 4 from writeUTF (a 2-byte length plus 2 data bytes).
			writeBytes_mid7.CallVoid(this, arg0);
		}

		public void writeChar(int arg0)
		{
			// Java writes the low 16 bits of arg0 as two bytes, high byte first.
			writeChar_mid8.CallVoid(this, arg0);
		}

		public void writeUTF(java.lang.String arg0)
		{
			writeUTF_mid9.CallVoid(this, arg0);
		}

		public void writeFloat(float arg0)
		{
			writeFloat_mid10.CallVoid(this, arg0);
		}

		public void writeBoolean(bool arg0)
		{
			writeBoolean_mid11.CallVoid(this, arg0);
		}

		public void writeByte(int arg0)
		{
			// Like write(int), only the low eight bits of arg0 are written.
			writeByte_mid12.CallVoid(this, arg0);
		}

		public void writeDouble(double arg0)
		{
			writeDouble_mid13.CallVoid(this, arg0);
		}

		public void writeLong(long arg0)
		{
			writeLong_mid14.CallVoid(this, arg0);
		}

		public void writeShort(int arg0)
		{
			// Writes the low 16 bits of arg0, so 65536 + 5 is written as 5.
			writeShort_mid15.CallVoid(this, arg0);
		}

		public void writeChars(java.lang.String arg0)
		{
			writeChars_mid16.CallVoid(this, arg0);
		}
	}
}
#pragma warning restore 1591
