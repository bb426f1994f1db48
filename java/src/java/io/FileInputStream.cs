/*
 * Lets C# code create and use a Java java.io.FileInputStream. The static constructor resolves the
 * Java class and its constructor and method handles once, by name and JNI descriptor. Each public
 * constructor then picks one constructor handle, and each method calls its handle on this wrapped
 * object and returns the result. SocketInputStream builds on it through the protected constructor.
 */
using global::System;
using Caffeine.Jni;

namespace java.io {
	public class FileInputStream : InputStream
	{
		private static readonly JClass clazz;
		private static readonly JConstructor ctor0;
		private static readonly JConstructor ctor1;
		private static readonly JConstructor ctor2;
		private static readonly JMethod getChannel_mid0;
		private static readonly JMethod getFD_mid1;
		private static readonly JMethod close_mid2;
		private static readonly JMethod available_mid3;
		private static readonly JMethod read_mid4;
		private static readonly JMethod read_mid5;
		private static readonly JMethod read_mid6;
		private static readonly JMethod skip_mid7;
		
		/// <summary>
		/// Runs once before the type is first used, so every wrapper method below can rely on these
		/// handles being set.
		/// </summary>
		static FileInputStream()
		{
			clazz = JClass.ForName("java/io/FileInputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/File;)V");
			ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
			ctor2 = clazz.GetConstructor("(Ljava/io/FileDescriptor;)V");
			getChannel_mid0 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/FileChannel;");
			getFD_mid1 = clazz.GetMethod("getFD", "()Ljava/io/FileDescriptor;");
			close_mid2 = clazz.GetMethod("close", "()V");
			available_mid3 = clazz.GetMethod("available", "()I");
			read_mid4 = clazz.GetMethod("read", "()I");
			read_mid5 = clazz.GetMethod("read", "([B)I");
			read_mid6 = clazz.GetMethod("read", "([BII)I");
			skip_mid7 = clazz.GetMethod("skip", "(J)J");
		}

		/// <summary>
		/// Uses ctor0 because its descriptor takes a java.io.File; the argument reaches the base as
		/// the only element of the constructor argument array.
		/// </summary>
		public FileInputStream(File arg0) : base(ctor0, new object[] { arg0 })
		{
		}

		public FileInputStream(java.lang.String arg0) : base(ctor1, new object[] { arg0 })
		{
		}

		public FileInputStream(FileDescriptor arg0) : base(ctor2, new object[] { arg0 })
		{
		}

		/// <summary>
		/// Lets subclasses such as SocketInputStream pass their own Java constructor handle and
		/// arguments.
		/// </summary>
		protected FileInputStream(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		/// <summary>
		/// Wraps an existing Java object reference instead of constructing a new Java stream.
		/// </summary>
		public FileInputStream(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		
		public FileDescriptor getFD()
		{
			// Each call wraps the returned Java object in a new C# FileDescriptor, so two calls
			// give two distinct wrapper objects.
			var ret = new FileDescriptor(getFD_mid1.CallObject(this));
			return ret;
		}

		public override void close()
		{
			close_mid2.CallVoid(this);
		}

		public override int available()
		{
			var ret = available_mid3.CallInt(this);
			return ret;
		}

		public override int read()
		{
			var ret = read_mid4.CallInt(this);
			return ret;
		}

		public override int read(byte[] arg0)
		{
			var ret = read_mid5.CallInt(this, arg0);
			return ret;
		}

		/// <summary>
		/// arg1 and arg2 go to Java after the buffer in that order, matching the descriptor
		/// "([BII)I": byte array, int, int, returning int.
		/// </summary>
		public override int read(byte[] arg0, int arg1, int arg2)
		{
			var ret = read_mid6.CallInt(this, arg0, arg1, arg2);
			return ret;
		}

		/// <summary>
		/// Uses CallLong because the descriptor "(J)J" takes and returns a Java long, which is
		/// 64-bit like a C# long.
		/// </summary>
		public override long skip(long arg0)
		{
			var ret = skip_mid7.CallLong(this, arg0);
			return ret;
		}
	}
}
