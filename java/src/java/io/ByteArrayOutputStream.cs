/*
 * Exposes a Java java.io.ByteArrayOutputStream to C# through JNI. The static constructor resolves
 * the Java class and one method ID per overload from its descriptor. Each instance method forwards
 * its arguments to the wrapped Java object through the matching ID and converts the result back.
 * An instance either creates a new Java object through one of the two Java constructors or wraps
 * an existing reference, so the buffered bytes live on the Java side.
 */
#pragma warning disable 1591 // disable warnings about missing comments

using System;

using Caffeine.Annotations;
using Caffeine.Jni;

namespace java.io
{
	public class ByteArrayOutputStream : OutputStream
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JConstructor ctor1;
		private static readonly Caffeine.Jni.JMethod toString_mid0;
		private static readonly Caffeine.Jni.JMethod toString_mid1;
		private static readonly Caffeine.Jni.JMethod size_mid2;
		private static readonly Caffeine.Jni.JMethod reset_mid3;
		private static readonly Caffeine.Jni.JMethod toByteArray_mid4;
		private static readonly Caffeine.Jni.JMethod writeTo_mid5;
		private static readonly Caffeine.Jni.JMethod toString_mid6;
		private static readonly Caffeine.Jni.JMethod write_mid7;
		private static readonly Caffeine.Jni.JMethod write_mid8;
		private static readonly Caffeine.Jni.JMethod close_mid9;

		/// <summary>
		/// Runs once before the type is first used. Every wrapper below depends on these IDs, so if
		/// any lookup throws, the type initializer fails and the class cannot be used at all. The
		/// three toString overloads are told apart only by their descriptor strings.
		/// </summary>
		static ByteArrayOutputStream()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/io/ByteArrayOutputStream");
			ctor0 = clazz.GetConstructor("()V");
			ctor1 = clazz.GetConstructor("(I)V");
			toString_mid0 = clazz.GetMethod("toString", "(Ljava/lang/String;)Ljava/lang/String;");
			toString_mid1 = clazz.GetMethod("toString", "(I)Ljava/lang/String;");
			size_mid2 = clazz.GetMethod("size", "()I");
			reset_mid3 = clazz.GetMethod("reset", "()V");
			toByteArray_mid4 = clazz.GetMethod("toByteArray", "()[B");
			writeTo_mid5 = clazz.GetMethod("writeTo", "(Ljava/io/OutputStream;)V");
			toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			write_mid7 = clazz.GetMethod("write", "([BII)V");
			write_mid8 = clazz.GetMethod("write", "(I)V");
			close_mid9 = clazz.GetMethod("close", "()V");
		}

		public ByteArrayOutputStream() : base(ctor0) {}

		/// <summary>
		/// Passes arg0 to the Java (I)V constructor, whose int sets the initial buffer capacity.
		/// </summary>
		public ByteArrayOutputStream(int arg0) : base(ctor1, arg0) {}

		/// <summary>
		/// Lets a subclass supply its own Java constructor and arguments.
		/// </summary>
		protected ByteArrayOutputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps a Java object that already exists, without running any Java constructor.
		/// </summary>
		public ByteArrayOutputStream(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass
		{
			get { return clazz; }
		}

		public virtual java.lang.String toString(java.lang.String arg0)
		{
			return new java.lang.String(toString_mid0.CallObject(this, arg0));
		}

		public virtual java.lang.String toString(int arg0)
		{
			return new java.lang.String(toString_mid1.CallObject(this, arg0));
		}

		public virtual int size()
		{
			return size_mid2.CallInt(this);
		}

		public virtual void reset()
		{
			reset_mid3.CallVoid(this);
		}

		public virtual byte[] toByteArray()
		{
			// The Java byte[] is read through a JByteArray wrapper. The cast through object lets
			// the compiler accept converting Elements to byte[] whatever its static type, leaving
			// the conversion to a run-time check.
			var tmp = new Caffeine.Jni.JByteArray(toByteArray_mid4.CallObject(this));
			return (byte[]) (object) ((Caffeine.Jni.JArray) tmp).Elements;
		}

		public virtual void writeTo(OutputStream arg0)
		{
			writeTo_mid5.CallVoid(this, arg0);
		}

		public override  java.lang.String toString()
		{
			return new java.lang.String(toString_mid6.CallObject(this));
		}

		public override void write(byte[] arg0, int arg1, int arg2)
		{
			write_mid7.CallVoid(this, arg0, arg1, arg2);
		}

		public override void write(int arg0)
		{
			write_mid8.CallVoid(this, arg0);
		}

		public override void close()
		{
			close_mid9.CallVoid(this);
		}
	}
}
#pragma warning restore 1591
