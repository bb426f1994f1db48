/*
 * Maps java.nio.ByteBuffer onto an abstract C# class. The static constructor runs once, before the
 * type is first used, and resolves the Java class plus fifty-nine method handles for the members
 * to reuse. The typed reads and writes, the view and copy methods, and isDirect are left abstract
 * for subclasses to implement. compareTo, order(), equals, toString, hashCode and the three array
 * members call the Java object with this as the receiver and wrap object results in C# types.
 */
namespace java.nio {
	public abstract class ByteBuffer : Buffer, java.lang.Comparable {
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JMethod get_mid0;
		private static readonly Caffeine.Jni.JMethod get_mid1;
		private static readonly Caffeine.Jni.JMethod get_mid2;
		private static readonly Caffeine.Jni.JMethod get_mid3;
		private static readonly Caffeine.Jni.JMethod put_mid4;
		private static readonly Caffeine.Jni.JMethod put_mid5;
		private static readonly Caffeine.Jni.JMethod put_mid6;
		private static readonly Caffeine.Jni.JMethod put_mid7;
		private static readonly Caffeine.Jni.JMethod put_mid8;
		private static readonly Caffeine.Jni.JMethod compareTo_mid9;
		private static readonly Caffeine.Jni.JMethod compareTo_mid10;
		private static readonly Caffeine.Jni.JMethod getShort_mid11;
		private static readonly Caffeine.Jni.JMethod getShort_mid12;
		private static readonly Caffeine.Jni.JMethod putShort_mid13;
		private static readonly Caffeine.Jni.JMethod putShort_mid14;
		private static readonly Caffeine.Jni.JMethod getChar_mid15;
		private static readonly Caffeine.Jni.JMethod getChar_mid16;
		private static readonly Caffeine.Jni.JMethod putChar_mid17;
		private static readonly Caffeine.Jni.JMethod putChar_mid18;
		private static readonly Caffeine.Jni.JMethod getInt_mid19;
		private static readonly Caffeine.Jni.JMethod getInt_mid20;
		private static readonly Caffeine.Jni.JMethod putInt_mid21;
		private static readonly Caffeine.Jni.JMethod putInt_mid22;
		private static readonly Caffeine.Jni.JMethod getLong_mid23;
		private static readonly Caffeine.Jni.JMethod getLong_mid24;
		private static readonly Caffeine.Jni.JMethod putLong_mid25;
		private static readonly Caffeine.Jni.JMethod putLong_mid26;
		private static readonly Caffeine.Jni.JMethod getFloat_mid27;
		private static readonly Caffeine.Jni.JMethod getFloat_mid28;
		private static readonly Caffeine.Jni.JMethod putFloat_mid29;
		private static readonly Caffeine.Jni.JMethod putFloat_mid30;
		private static readonly Caffeine.Jni.JMethod getDouble_mid31;
		private static readonly Caffeine.Jni.JMethod getDouble_mid32;
		private static readonly Caffeine.Jni.JMethod putDouble_mid33;
		private static readonly Caffeine.Jni.JMethod putDouble_mid34;
		private static readonly Caffeine.Jni.JMethod wrap_mid35;
		private static readonly Caffeine.Jni.JMethod wrap_mid36;
		private static readonly Caffeine.Jni.JMethod allocate_mid37;
		private static readonly Caffeine.Jni.JMethod duplicate_mid38;
		private static readonly Caffeine.Jni.JMethod allocateDirect_mid39;
		private static readonly Caffeine.Jni.JMethod asCharBuffer_mid40;
		private static readonly Caffeine.Jni.JMethod asDoubleBuffer_mid41;
		private static readonly Caffeine.Jni.JMethod asFloatBuffer_mid42;
		private static readonly Caffeine.Jni.JMethod asIntBuffer_mid43;
		private static readonly Caffeine.Jni.JMethod asLongBuffer_mid44;
		private static readonly Caffeine.Jni.JMethod asReadOnlyBuffer_mid45;
		private static readonly Caffeine.Jni.JMethod asShortBuffer_mid46;
		private static readonly Caffeine.Jni.JMethod compact_mid47;
		private static readonly Caffeine.Jni.JMethod order_mid48;
		private static readonly Caffeine.Jni.JMethod order_mid49;
		private static readonly Caffeine.Jni.JMethod slice_mid50;
		private static readonly Caffeine.Jni.JMethod equals_mid51;
		private static readonly Caffeine.Jni.JMethod toString_mid52;
		private static readonly Caffeine.Jni.JMethod hashCode_mid53;
		private static readonly Caffeine.Jni.JMethod array_mid54;
		private static readonly Caffeine.Jni.JMethod array_mid55;
		private static readonly Caffeine.Jni.JMethod arrayOffset_mid56;
		private static readonly Caffeine.Jni.JMethod hasArray_mid57;
		private static readonly Caffeine.Jni.JMethod isDirect_mid58;
		/// <summary>
		/// Each accessor has a relative form with no index and an absolute form whose first int is
		/// a byte index. In java.nio, putInt(7) writes four bytes at position and moves it from 0
		/// to 4, while putInt(0, 7) writes at index 0 and leaves position alone.
		/// </summary>
		public abstract byte get(int arg0);
		public abstract byte get();
		public abstract ByteBuffer put(byte arg0);
		public abstract ByteBuffer put(int arg0, byte arg1);
		/// <summary>
		/// Values take two bytes for short and char, four for int and float, and eight for long and
		/// double; the byte order set through order() decides how those bytes are arranged.
		/// </summary>
		public abstract short getShort();
		public abstract short getShort(int arg0);
		public abstract ByteBuffer putShort(short arg0);
		public abstract ByteBuffer putShort(int arg0, short arg1);
		public abstract char getChar(int arg0);
		public abstract char getChar();
		public abstract ByteBuffer putChar(char arg0);
		public abstract ByteBuffer putChar(int arg0, char arg1);
		public abstract int getInt(int arg0);
		public abstract int getInt();
		public abstract ByteBuffer putInt(int arg0, int arg1);
		public abstract ByteBuffer putInt(int arg0);
		public abstract long getLong();
		public abstract long getLong(int arg0);
		public abstract ByteBuffer putLong(int arg0, long arg1);
		public abstract ByteBuffer putLong(long arg0);
		public abstract float getFloat();
		public abstract float getFloat(int arg0);
		public abstract ByteBuffer putFloat(float arg0);
		public abstract ByteBuffer putFloat(int arg0, float arg1);
		public abstract double getDouble();
		public abstract double getDouble(int arg0);
		public abstract ByteBuffer putDouble(double arg0);
		public abstract ByteBuffer putDouble(int arg0, double arg1);
		/// <summary>
		/// In java.nio, duplicate, slice and the as...Buffer views share this buffer's bytes, so
		/// writes through one show in the other; asReadOnlyBuffer shares content but refuses
		/// writes, and compact moves the remaining bytes to the start.
		/// </summary>
		public abstract ByteBuffer duplicate();
		public abstract CharBuffer asCharBuffer();
		public abstract DoubleBuffer asDoubleBuffer();
		public abstract FloatBuffer asFloatBuffer();
		public abstract IntBuffer asIntBuffer();
		public abstract LongBuffer asLongBuffer();
		public abstract ByteBuffer asReadOnlyBuffer();
		public abstract ShortBuffer asShortBuffer();
		public abstract ByteBuffer compact();
		public abstract ByteBuffer slice();
		/// <summary>
		/// abstract override re-declares the inherited isDirect as abstract, so every concrete
		/// subclass must supply its own body.
		/// </summary>
		public abstract override bool isDirect();
		static ByteBuffer()
		{
			// The class name uses slashes rather than dots, the same form the descriptors below
			// use for type names such as Ljava/nio/ByteBuffer;.
			clazz = Caffeine.Jni.JClass.ForName("java/nio/ByteBuffer");
			// Overloads share a name and differ only by descriptor: (I)B takes an int index and
			// returns a byte, ()B takes nothing, and ([BII) takes a byte array with an offset and
			// a length.
			get_mid0 = clazz.GetMethod("get", "(I)B");
			get_mid1 = clazz.GetMethod("get", "([BII)Ljava/nio/ByteBuffer;");
			get_mid2 = clazz.GetMethod("get", "()B");
			get_mid3 = clazz.GetMethod("get", "([B)Ljava/nio/ByteBuffer;");
			put_mid4 = clazz.GetMethod("put", "([BII)Ljava/nio/ByteBuffer;");
			put_mid5 = clazz.GetMethod("put", "(B)Ljava/nio/ByteBuffer;");
			put_mid6 = clazz.GetMethod("put", "(Ljava/nio/ByteBuffer;)Ljava/nio/ByteBuffer;");
			put_mid7 = clazz.GetMethod("put", "(IB)Ljava/nio/ByteBuffer;");
			put_mid8 = clazz.GetMethod("put", "([B)Ljava/nio/ByteBuffer;");
			compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
			compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/nio/ByteBuffer;)I");
			getShort_mid11 = clazz.GetMethod("getShort", "()S");
			getShort_mid12 = clazz.GetMethod("getShort", "(I)S");
			putShort_mid13 = clazz.GetMethod("putShort", "(S)Ljava/nio/ByteBuffer;");
			putShort_mid14 = clazz.GetMethod("putShort", "(IS)Ljava/nio/ByteBuffer;");
			getChar_mid15 = clazz.GetMethod("getChar", "(I)C");
			getChar_mid16 = clazz.GetMethod("getChar", "()C");
			putChar_mid17 = clazz.GetMethod("putChar", "(C)Ljava/nio/ByteBuffer;");
			putChar_mid18 = clazz.GetMethod("putChar", "(IC)Ljava/nio/ByteBuffer;");
			getInt_mid19 = clazz.GetMethod("getInt", "(I)I");
			getInt_mid20 = clazz.GetMethod("getInt", "()I");
			putInt_mid21 = clazz.GetMethod("putInt", "(II)Ljava/nio/ByteBuffer;");
			putInt_mid22 = clazz.GetMethod("putInt", "(I)Ljava/nio/ByteBuffer;");
			getLong_mid23 = clazz.GetMethod("getLong", "()J");
			getLong_mid24 = clazz.GetMethod("getLong", "(I)J");
			// (IJ) means an int index followed by a long value, the same order as the C#
			// putLong(int arg0, long arg1) declaration.
			putLong_mid25 = clazz.GetMethod("putLong", "(IJ)Ljava/nio/ByteBuffer;");
			putLong_mid26 = clazz.GetMethod("putLong", "(J)Ljava/nio/ByteBuffer;");
			getFloat_mid27 = clazz.GetMethod("getFloat", "()F");
			getFloat_mid28 = clazz.GetMethod("getFloat", "(I)F");
			putFloat_mid29 = clazz.GetMethod("putFloat", "(F)Ljava/nio/ByteBuffer;");
			putFloat_mid30 = clazz.GetMethod("putFloat", "(IF)Ljava/nio/ByteBuffer;");
			getDouble_mid31 = clazz.GetMethod("getDouble", "()D");
			getDouble_mid32 = clazz.GetMethod("getDouble", "(I)D");
			putDouble_mid33 = clazz.GetMethod("putDouble", "(D)Ljava/nio/ByteBuffer;");
			putDouble_mid34 = clazz.GetMethod("putDouble", "(ID)Ljava/nio/ByteBuffer;");
			// wrap, allocate and allocateDirect are static in Java, so they are resolved with
			// GetStaticMethod; the other handles are instance methods.
			wrap_mid35 = clazz.GetStaticMethod("wrap", "([BII)Ljava/nio/ByteBuffer;");
			wrap_mid36 = clazz.GetStaticMethod("wrap", "([B)Ljava/nio/ByteBuffer;");
			allocate_mid37 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/ByteBuffer;");
			duplicate_mid38 = clazz.GetMethod("duplicate", "()Ljava/nio/ByteBuffer;");
			allocateDirect_mid39 = clazz.GetStaticMethod("allocateDirect", "(I)Ljava/nio/ByteBuffer;");
			asCharBuffer_mid40 = clazz.GetMethod("asCharBuffer", "()Ljava/nio/CharBuffer;");
			asDoubleBuffer_mid41 = clazz.GetMethod("asDoubleBuffer", "()Ljava/nio/DoubleBuffer;");
			asFloatBuffer_mid42 = clazz.GetMethod("asFloatBuffer", "()Ljava/nio/FloatBuffer;");
			asIntBuffer_mid43 = clazz.GetMethod("asIntBuffer", "()Ljava/nio/IntBuffer;");
			asLongBuffer_mid44 = clazz.GetMethod("asLongBuffer", "()Ljava/nio/LongBuffer;");
			asReadOnlyBuffer_mid45 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/ByteBuffer;");
			asShortBuffer_mid46 = clazz.GetMethod("asShortBuffer", "()Ljava/nio/ShortBuffer;");
			compact_mid47 = clazz.GetMethod("compact", "()Ljava/nio/ByteBuffer;");
			// The two order handles split setter from getter: the ByteOrder form takes the new
			// order and returns the buffer, while the empty form returns the current order.
			order_mid48 = clazz.GetMethod("order", "(Ljava/nio/ByteOrder;)Ljava/nio/ByteBuffer;");
			order_mid49 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
			slice_mid50 = clazz.GetMethod("slice", "()Ljava/nio/ByteBuffer;");
			equals_mid51 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid52 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid53 = clazz.GetMethod("hashCode", "()I");
			array_mid54 = clazz.GetMethod("array", "()[B");
			array_mid55 = clazz.GetMethod("array", "()Ljava/lang/Object;");
			arrayOffset_mid56 = clazz.GetMethod("arrayOffset", "()I");
			hasArray_mid57 = clazz.GetMethod("hasArray", "()Z");
			isDirect_mid58 = clazz.GetMethod("isDirect", "()Z");
		}
		/// <summary>
		/// ByteBuffer is abstract, so both constructors run only while a subclass is being
		/// constructed.
		/// </summary>
		protected ByteBuffer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}
		/// <summary>
		/// Takes an existing Java-side reference rather than a constructor handle.
		/// </summary>
		public ByteBuffer(Caffeine.Jni.JObject other) : base(other)
		{
		}
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}
		public virtual ByteBuffer get(byte[] arg0, int arg1, int arg2)
		{
			return this;
		}
		public virtual ByteBuffer get(byte[] arg0)
		{
			return this;
		}
		public virtual ByteBuffer put(byte[] arg0, int arg1, int arg2)
		{
			return this;
		}
		public virtual ByteBuffer put(ByteBuffer arg0)
		{
			return this;
		}
		public ByteBuffer put(byte[] arg0)
		{
			return this;
		}
		/// <summary>
		/// When the argument's static type is ByteBuffer, C# overload resolution picks the overload
		/// below instead, which uses the ByteBuffer descriptor.
		/// </summary>
		public virtual int compareTo(java.lang.Object arg0)
		{
			return compareTo_mid9.CallInt(this, new object[] { arg0 });
		}
		/// <summary>
		/// In java.nio the comparison walks the remaining elements of both buffers, so the result
		/// depends on each buffer's position and limit, not on the whole backing array.
		/// </summary>
		public virtual int compareTo(ByteBuffer arg0)
		{
			return compareTo_mid10.CallInt(this, new object[] { arg0 });
		}
		public static ByteBuffer wrap(byte[] arg0, int arg1, int arg2)
		{
			return null;
		}
		public static ByteBuffer wrap(byte[] arg0)
		{
			return null;
		}
		public static ByteBuffer allocate(int arg0)
		{
			return null;
		}
		public static ByteBuffer allocateDirect(int arg0)
		{
			return null;
		}
		public ByteBuffer order(ByteOrder arg0)
		{
			return this;
		}
		/// <summary>
		/// Returns the byte order the Java buffer currently uses, wrapped as a ByteOrder; a new
		/// Java buffer starts big-endian.
		/// </summary>
		public ByteOrder order()
		{
			return new ByteOrder(order_mid49.CallObject(this, new object[0]));
		}
		/// <summary>
		/// Java compares only the remaining elements, so two buffers of different capacity are
		/// equal when their bytes from position to limit match.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			return equals_mid51.CallBoolean(this, new object[] { arg0 });
		}
		public override java.lang.String toString()
		{
			return new java.lang.String(toString_mid52.CallObject(this, new object[0]));
		}
		/// <summary>
		/// Java computes the hash from the remaining content, so it changes when bytes or the
		/// position change; a buffer used as a hash key needs stable content.
		/// </summary>
		public override int hashCode()
		{
			return hashCode_mid53.CallInt(this, new object[0]);
		}
		/// <summary>
		/// Sealed so subclasses cannot replace the array-backed members. The Java byte array is
		/// returned wrapped as a java.lang.Object.
		/// </summary>
		public sealed override java.lang.Object array()
		{
			// Uses the ()[B descriptor; in Java the call throws when no accessible array backs the
			// buffer, as for a direct buffer, and throws ReadOnlyBufferException for a read-only
			// one.
			Caffeine.Jni.JObject result = array_mid54.CallObject(this, new object[0]);
			new Caffeine.Jni.JByteArray(result);
			return new java.lang.Object(result);
		}
		public sealed override int arrayOffset()
		{
			// The offset is the index in array() that holds this buffer's element 0; slicing a
			// heap buffer with offset 0 at position 5 gives a buffer that reports 5.
			return arrayOffset_mid56.CallInt(this, new object[0]);
		}
		public sealed override bool hasArray()
		{
			// Check this before array() or arrayOffset(): it is true only when an accessible byte
			// array backs the buffer and the buffer is not read-only.
			return hasArray_mid57.CallBoolean(this, new object[0]);
		}
	}
}
