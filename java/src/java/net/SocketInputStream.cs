/*
 * Wraps a Java java.net.SocketInputStream as a subclass of the FileInputStream wrapper. It
 * overrides close, available, the three read overloads and skip, so those calls go through handles
 * resolved on java/net/SocketInputStream instead of FileInputStream. The class is internal and has
 * no public constructor that makes a new Java stream; instances wrap an existing reference.
 */
using global::System;
using Caffeine.Jni;

namespace java.net {
	internal class SocketInputStream : java.io.FileInputStream
	{
		private static readonly JClass clazz;
		private static readonly JMethod close_mid0;
		private static readonly JMethod available_mid1;
		private static readonly JMethod getChannel_mid2;
		private static readonly JMethod read_mid3;
		private static readonly JMethod read_mid4;
		private static readonly JMethod read_mid5;
		private static readonly JMethod skip_mid6;
		
		static SocketInputStream()
		{
			clazz = JClass.ForName("java/net/SocketInputStream");
			close_mid0 = clazz.GetMethod("close", "()V");
			available_mid1 = clazz.GetMethod("available", "()I");
			getChannel_mid2 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/FileChannel;");
			read_mid3 = clazz.GetMethod("read", "()I");
			read_mid4 = clazz.GetMethod("read", "([B)I");
			read_mid5 = clazz.GetMethod("read", "([BII)I");
			skip_mid6 = clazz.GetMethod("skip", "(J)J");
		}

		protected SocketInputStream(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public SocketInputStream(JObject other) : base(other)
		{
		}

		public static JClass JClass { get { return clazz; } }

		
		/// <summary>
		/// close goes through this class's handle. getFD is not overridden and still uses the
		/// FileInputStream handle.
		/// </summary>
		public override void close()
		{
			close_mid0.CallVoid(this);
		}

		public override int available()
		{
			var ret = available_mid1.CallInt(this);
			return ret;
		}

		public override int read()
		{
			var ret = read_mid3.CallInt(this);
			return ret;
		}

		public override int read(byte[] arg0)
		{
			var ret = read_mid4.CallInt(this, arg0);
			return ret;
		}

		/// <summary>
		/// Takes buffer, offset and length in the same order as FileInputStream. Java returns the
		/// count of bytes read, or -1 at end of stream.
		/// </summary>
		public override int read(byte[] arg0, int arg1, int arg2)
		{
			var ret = read_mid5.CallInt(this, arg0, arg1, arg2);
			return ret;
		}

		/// <summary>
		/// Returns the number of bytes Java actually skipped, which can be less than arg0.
		/// </summary>
		public override long skip(long arg0)
		{
			var ret = skip_mid6.CallLong(this, arg0);
			return ret;
		}
	}
}
