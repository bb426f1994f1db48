/*
 * Gives C# a base type for Java's long buffer that mixes JNI forwarding with members left to
 * subclasses. The Java class and method handles are resolved once, in static fields, from
 * descriptors such as `[J` (long array) and `J` (long). compareTo, equals, toString, hashCode,
 * array, arrayOffset and hasArray call Java on the receiver `this`. Single-element get and put,
 * duplicate, asReadOnlyBuffer, compact, order, slice and isDirect are abstract, so any concrete
 * subclass must supply them.
 */
using System;
using Caffeine.Jni;

namespace java.nio
{
	public abstract class LongBuffer : Buffer, java.lang.Comparable
	{
		/// <summary>
		/// This field must stay first, because static initializers run in text order and every
		/// handle below depends on it.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("java/nio/LongBuffer");
		/// <summary>
		/// The descriptor reads as long array, offset and length, returning the buffer itself so
		/// that calls can be chained.
		/// </summary>
		private static readonly JMethod get_mid0 = clazz.GetMethod("get", "([JII)Ljava/nio/LongBuffer;");
		private static readonly JMethod get_mid1 = clazz.GetMethod("get", "([J)Ljava/nio/LongBuffer;");
		private static readonly JMethod get_mid2 = clazz.GetMethod("get", "()J");
		private static readonly JMethod get_mid3 = clazz.GetMethod("get", "(I)J");
		private static readonly JMethod put_mid4 = clazz.GetMethod("put", "([J)Ljava/nio/LongBuffer;");
		private static readonly JMethod put_mid5 = clazz.GetMethod("put", "([JII)Ljava/nio/LongBuffer;");
		private static readonly JMethod put_mid6 = clazz.GetMethod("put", "(IJ)Ljava/nio/LongBuffer;");
		private static readonly JMethod put_mid7 = clazz.GetMethod("put", "(Ljava/nio/LongBuffer;)Ljava/nio/LongBuffer;");
		private static readonly JMethod put_mid8 = clazz.GetMethod("put", "(J)Ljava/nio/LongBuffer;");
		/// <summary>
		/// Two compareTo handles exist: Java exposes both the Object-typed form from Comparable and
		/// the LongBuffer-typed form, and each overload below uses its own handle.
		/// </summary>
		private static readonly JMethod compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
		private static readonly JMethod compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/nio/LongBuffer;)I");
		private static readonly JMethod wrap_mid11 = clazz.GetStaticMethod("wrap", "([JII)Ljava/nio/LongBuffer;");
		private static readonly JMethod wrap_mid12 = clazz.GetStaticMethod("wrap", "([J)Ljava/nio/LongBuffer;");
		private static readonly JMethod allocate_mid13 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/LongBuffer;");
		private static readonly JMethod duplicate_mid14 = clazz.GetMethod("duplicate", "()Ljava/nio/LongBuffer;");
		private static readonly JMethod asReadOnlyBuffer_mid15 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/LongBuffer;");
		private static readonly JMethod compact_mid16 = clazz.GetMethod("compact", "()Ljava/nio/LongBuffer;");
		private static readonly JMethod order_mid17 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
		private static readonly JMethod slice_mid18 = clazz.GetMethod("slice", "()Ljava/nio/LongBuffer;");
		private static readonly JMethod equals_mid19 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid20 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
		/// <summary>
		/// Java exposes array both as `()[J` and as `()Ljava/lang/Object;`, and array() below calls
		/// the long[] form.
		/// </summary>
		private static readonly JMethod array_mid22 = clazz.GetMethod("array", "()[J");
		private static readonly JMethod array_mid23 = clazz.GetMethod("array", "()Ljava/lang/Object;");
		private static readonly JMethod arrayOffset_mid24 = clazz.GetMethod("arrayOffset", "()I");
		private static readonly JMethod hasArray_mid25 = clazz.GetMethod("hasArray", "()Z");
		private static readonly JMethod isDirect_mid26 = clazz.GetMethod("isDirect", "()Z");

		/// <summary>
		/// Lets subclasses create a new Java instance through a chosen constructor and its
		/// arguments.
		/// </summary>
		protected LongBuffer(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/*! Constructs a JNI proxy from an existing java instance. */
		public LongBuffer(JObject other) : base(other) {}

		/*! Returns a representation of the underlying Java class. */
		public static JClass JClass {
			get { return clazz; }
		}

		public virtual LongBuffer get(long[] arg0, int arg1, int arg2) {
			return this;
		}

		public virtual LongBuffer get(long[] arg0) {
			return this;
		}

		public LongBuffer put(long[] arg0) {
			return this;
		}

		public virtual LongBuffer put(long[] arg0, int arg1, int arg2) {
			return this;
		}

		/// <summary>
		/// Absolute put writes at the given index; in Java's buffer contract this does not move the
		/// position.
		/// </summary>
		public abstract LongBuffer put(int arg0, long arg1);

		public virtual LongBuffer put(LongBuffer arg0) {
			return this;
		}

		/// <summary>
		/// Relative put writes at the current position; Java's contract advances the position by
		/// one.
		/// </summary>
		public abstract LongBuffer put(long arg0);

		public abstract long get();

		public abstract long get(int arg0);

		/// <summary>
		/// Java compares the remaining elements of both buffers in order and returns negative, zero
		/// or positive.
		/// </summary>
		public virtual int compareTo(java.lang.Object arg0) {
			int result = compareTo_mid9.CallInt(this, arg0);
			return result;
		}

		public virtual int compareTo(LongBuffer arg0) {
			int result = compareTo_mid10.CallInt(this, arg0);
			return result;
		}

		public static LongBuffer wrap(long[] arg0, int arg1, int arg2) {
			return null;
		}

		public static LongBuffer wrap(long[] arg0) {
			return null;
		}

		public static LongBuffer allocate(int arg0) {
			return null;
		}

		public abstract LongBuffer duplicate();

		public abstract LongBuffer asReadOnlyBuffer();

		public abstract LongBuffer compact();

		public abstract ByteOrder order();

		public abstract LongBuffer slice();

		public override bool equals(java.lang.Object arg0) {
			bool result = equals_mid19.CallBoolean(this, arg0);
			return result;
		}

		public override java.lang.String toString() {
			java.lang.String result = new java.lang.String(toString_mid20.CallObject(this));
			return result;
		}

		public override int hashCode() {
			int result = hashCode_mid21.CallInt(this);
			return result;
		}

		/// <summary>
		/// The Java long[] is returned to callers wrapped as a java.lang.Object proxy.
		/// </summary>
		public override sealed java.lang.Object array() {
			// The Java call returns the backing long[] reference itself.
			var jobj = array_mid22.CallObject(this);
			var result = new JLongArray(jobj);
			return new java.lang.Object(jobj);
		}

		/// <summary>
		/// Gives the index in the backing array that holds the buffer's element zero; pair it with
		/// array() when indexing directly.
		/// </summary>
		public override sealed int arrayOffset() {
			int result = arrayOffset_mid24.CallInt(this);
			return result;
		}

		/// <summary>
		/// Java's array() throws when there is no accessible backing array, so check this first.
		/// </summary>
		public override sealed bool hasArray() {
			bool result = hasArray_mid25.CallBoolean(this);
			return result;
		}

		/// <summary>
		/// This must be declared by each subclass to say whether its storage lives outside the
		/// managed Java heap.
		/// </summary>
		public abstract override bool isDirect();
	}
}
