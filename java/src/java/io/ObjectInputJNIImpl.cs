/*
 * Proxies a Java object that implements java.io.ObjectInput, so managed code can read serialized
 * objects and primitive data from it. The static constructor resolves one method handle per Java
 * method on the interface class. Each instance method then passes this proxy and its arguments to
 * the matching handle and returns the converted result. Primitive results map directly onto C#
 * types, while object results are wrapped in new proxy instances. The handles are static and
 * shared by every instance.
 */
using java.io;
using java.lang;

namespace java.io
{
    /// <state>Code generated</state>
    public sealed class ObjectInputJNIImpl : java.lang.Object, ObjectInput, DataInput, java.lang.AutoCloseable
    {
        /// <summary>
        /// Class handle for java/io/ObjectInput; the JClass property below exposes it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod readObject_mid0;
        private static readonly Caffeine.Jni.JMethod close_mid1;
        private static readonly Caffeine.Jni.JMethod available_mid2;
        private static readonly Caffeine.Jni.JMethod read_mid3;
        private static readonly Caffeine.Jni.JMethod read_mid4;
        private static readonly Caffeine.Jni.JMethod read_mid5;
        private static readonly Caffeine.Jni.JMethod skip_mid6;
        private static readonly Caffeine.Jni.JMethod readLine_mid7;
        private static readonly Caffeine.Jni.JMethod readInt_mid8;
        private static readonly Caffeine.Jni.JMethod readChar_mid9;
        private static readonly Caffeine.Jni.JMethod readFully_mid10;
        private static readonly Caffeine.Jni.JMethod readFully_mid11;
        private static readonly Caffeine.Jni.JMethod readUTF_mid12;
        private static readonly Caffeine.Jni.JMethod readFloat_mid13;
        private static readonly Caffeine.Jni.JMethod readBoolean_mid14;
        private static readonly Caffeine.Jni.JMethod readByte_mid15;
        private static readonly Caffeine.Jni.JMethod readDouble_mid16;
        private static readonly Caffeine.Jni.JMethod readLong_mid17;
        private static readonly Caffeine.Jni.JMethod readShort_mid18;
        private static readonly Caffeine.Jni.JMethod skipBytes_mid19;
        private static readonly Caffeine.Jni.JMethod readUnsignedByte_mid20;
        private static readonly Caffeine.Jni.JMethod readUnsignedShort_mid21;

        /// <summary>
        /// Runs once, before the first use of the type, so every handle is set before any instance
        /// method calls it.
        /// </summary>
        static ObjectInputJNIImpl()
        {
            // Methods are looked up on the interface, so each call dispatches to the implementing
            // Java class.
            clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectInput");
            readObject_mid0 = clazz.GetMethod("readObject", "()Ljava/lang/Object;");
            close_mid1 = clazz.GetMethod("close", "()V");
            available_mid2 = clazz.GetMethod("available", "()I");
            read_mid3 = clazz.GetMethod("read", "([BII)I");
            read_mid4 = clazz.GetMethod("read", "()I");
            read_mid5 = clazz.GetMethod("read", "([B)I");
            skip_mid6 = clazz.GetMethod("skip", "(J)J");
            readLine_mid7 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
            readInt_mid8 = clazz.GetMethod("readInt", "()I");
            readChar_mid9 = clazz.GetMethod("readChar", "()C");
            readFully_mid10 = clazz.GetMethod("readFully", "([B)V");
            readFully_mid11 = clazz.GetMethod("readFully", "([BII)V");
            readUTF_mid12 = clazz.GetMethod("readUTF", "()Ljava/lang/String;");
            readFloat_mid13 = clazz.GetMethod("readFloat", "()F");
            readBoolean_mid14 = clazz.GetMethod("readBoolean", "()Z");
            readByte_mid15 = clazz.GetMethod("readByte", "()B");
            readDouble_mid16 = clazz.GetMethod("readDouble", "()D");
            readLong_mid17 = clazz.GetMethod("readLong", "()J");
            readShort_mid18 = clazz.GetMethod("readShort", "()S");
            skipBytes_mid19 = clazz.GetMethod("skipBytes", "(I)I");
            readUnsignedByte_mid20 = clazz.GetMethod("readUnsignedByte", "()I");
            readUnsignedShort_mid21 = clazz.GetMethod("readUnsignedShort", "()I");
        }

        /// <summary>
        /// The only constructor takes an existing reference; an interface cannot be created from
        /// the managed side.
        /// </summary>
        public ObjectInputJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        /// <summary>
        /// The new modifier makes ObjectInputJNIImpl.JClass give the java/io/ObjectInput handle.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public java.lang.Object readObject()
        {
            // The returned reference is always wrapped as a plain java.lang.Object, whatever its
            // Java class is; the caller must rewrap it to reach more specific members.
            java.lang.Object result = new java.lang.Object(readObject_mid0.CallObject(this, new object[0]));

            return result;
        }

        /// <summary>
        /// One Java close call serves the AutoCloseable contract as well.
        /// </summary>
        public void close()
        {
            close_mid1.CallVoid(this, new object[0]);
        }

        /// <summary>
        /// The count of bytes Java reports as readable without blocking; 0 does not mean end of
        /// stream.
        /// </summary>
        public int available()
        {
            int result = available_mid2.CallInt(this, new object[0]);

            return result;
        }

        /// <summary>
        /// arg1 is the start offset in arg0 and arg2 the most bytes to read; the result is the
        /// count read, or -1 at end of stream, per the Java contract.
        /// </summary>
        public int read(byte[] arg0, int arg1, int arg2)
        {
            int result = read_mid3.CallInt(this, new object[] { arg0, arg1, arg2 });

            return result;
        }

        /// <summary>
        /// Reads one byte as 0 to 255, or -1 at end of stream, which is why the result is int and
        /// not byte.
        /// </summary>
        public int read()
        {
            int result = read_mid4.CallInt(this, new object[0]);

            return result;
        }

        public int read(byte[] arg0)
        {
            int result = read_mid5.CallInt(this, new object[] { arg0 });

            return result;
        }

        /// <summary>
        /// May skip fewer bytes than asked; the returned long is the count actually skipped.
        /// </summary>
        public long skip(long arg0)
        {
            long result = skip_mid6.CallLong(this, new object[] { arg0 });

            return result;
        }

        public java.lang.String readLine()
        {
            // A null from Java (end of stream) reaches the caller as a null reference.
            var obj = readLine_mid7.CallObject(this, new object[0]);
            java.lang.String result = obj == null ? null : new java.lang.String(obj);

            return result;
        }

        /// <summary>
        /// Java reads four bytes high byte first, so the bytes 00 00 01 02 give 258.
        /// </summary>
        public int readInt()
        {
            int result = readInt_mid8.CallInt(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Java and C# chars are both 16-bit UTF-16 units, so the value needs no conversion.
        /// </summary>
        public char readChar()
        {
            char result = readChar_mid9.CallChar(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Fills all of arg0 or fails on the Java side with an end-of-file exception; unlike read,
        /// it never returns a partial count.
        /// </summary>
        public void readFully(byte[] arg0)
        {
            readFully_mid10.CallVoid(this, new object[] { arg0 });
        }

        public void readFully(byte[] arg0, int arg1, int arg2)
        {
            readFully_mid11.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        /// <summary>
        /// Java reads a two-byte length, then that many bytes of modified UTF-8.
        /// </summary>
        public java.lang.String readUTF()
        {
            // The result is wrapped as it comes back.
            java.lang.String result = new java.lang.String(readUTF_mid12.CallObject(this, new object[0]));

            return result;
        }

        public float readFloat()
        {
            float result = readFloat_mid13.CallFloat(this, new object[0]);

            return result;
        }

        /// <summary>
        /// A nonzero byte gives true.
        /// </summary>
        public bool readBoolean()
        {
            bool result = readBoolean_mid14.CallBoolean(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Java bytes are signed, so the value comes back as sbyte in the range -128 to 127.
        /// </summary>
        public sbyte readByte()
        {
            sbyte result = readByte_mid15.CallByte(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Eight bytes in the IEEE 754 layout, which C# double shares.
        /// </summary>
        public double readDouble()
        {
            double result = readDouble_mid16.CallDouble(this, new object[0]);

            return result;
        }

        public long readLong()
        {
            long result = readLong_mid17.CallLong(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Signed 16-bit, -32768 to 32767; readUnsignedShort reads the same two bytes without the
        /// sign.
        /// </summary>
        public short readShort()
        {
            short result = readShort_mid18.CallShort(this, new object[0]);

            return result;
        }

        /// <summary>
        /// The result may be smaller than arg0 and is the count actually skipped.
        /// </summary>
        public int skipBytes(int arg0)
        {
            int result = skipBytes_mid19.CallInt(this, new object[] { arg0 });

            return result;
        }

        /// <summary>
        /// Returned as int so unsigned values stay positive, e.g. the byte 0xFF gives 255, where
        /// readByte gives -1.
        /// </summary>
        public int readUnsignedByte()
        {
            int result = readUnsignedByte_mid20.CallInt(this, new object[0]);

            return result;
        }

        /// <summary>
        /// Gives 0 to 65535, so the bytes FF FE yield 65534 where readShort yields -2.
        /// </summary>
        public int readUnsignedShort()
        {
            int result = readUnsignedShort_mid21.CallInt(this, new object[0]);

            return result;
        }
    }
}
