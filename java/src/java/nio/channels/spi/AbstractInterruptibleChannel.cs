using Caffeine.Jni;
using java.io;
using java.lang;
using java.nio.channels;

namespace java.nio.channels.spi
{
	/// <summary>
	/// Base for channels whose Java side handles interruption; close and isOpen are forwarded to
	/// the Java object.
	/// </summary>
	public abstract class AbstractInterruptibleChannel : Object, InterruptibleChannel
	{
		private static readonly JClass clazz = JClass.ForName("java/nio/channels/spi/AbstractInterruptibleChannel");
		private static readonly JMethod close_mid0 = clazz.GetMethod("close", "()V");
		private static readonly JMethod isOpen_mid1 = clazz.GetMethod("isOpen", "()Z");

		protected AbstractInterruptibleChannel(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/*! Constructs a JNI proxy from an existing java instance. */
		public AbstractInterruptibleChannel(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			get { return clazz; }
		}

		/// <summary>
		/// Forwards to Java close(); repeating it on an already closed channel follows Java's
		/// behaviour.
		/// </summary>
		public void close() {
			close_mid0.CallVoid(this);
		}

		public bool isOpen() {
			bool result = isOpen_mid1.CallBoolean(this);
			return result;
		}

	}

	/*!
	 Implementation of java.nio.channels.spi.AbstractInterruptibleChannel
	 */
	public sealed class AbstractInterruptibleChannelJNIImpl : AbstractInterruptibleChannel
	{
		/// <summary>
		/// Concrete type used to wrap Java objects that are known only as
		/// AbstractInterruptibleChannel.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/nio/channels/spi/AbstractInterruptibleChannel");

		/*! Constructs a JNI proxy from an existing java instance. */
		public AbstractInterruptibleChannelJNIImpl(JObject other) : base(other) {}
	}
}
