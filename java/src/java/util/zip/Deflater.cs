/*
 * Wraps a Java Deflater, which compresses bytes in the deflate format, by forwarding every call
 * through JNI to the Java object. The C# constructors pick one of three Java constructors by
 * descriptor, and all later calls act on the compressor state held inside that Java object. A
 * typical round is setInput, then finish, then deflate into an output buffer until finished
 * returns true. It ends with a call to end, which releases the Java side's native resources.
 */
using System;
using Caffeine.Jni;

namespace java.util.zip
{
    public class Deflater : java.lang.Object
    {
        public static JClass JClass { get; } = JClass.ForName("java/util/zip/Deflater");

        /// <summary>
        /// These values are fixed in C# rather than read from the Java class. They are passed as
        /// plain ints to setLevel, setStrategy and the four-argument deflate, so they must equal
        /// the Java constants. BEST_SPEED and FILTERED are both 1, so the method that receives the
        /// value decides what it means.
        /// </summary>
        public static readonly int DEFLATED = 8;
        public static readonly int NO_COMPRESSION = 0;
        public static readonly int BEST_SPEED = 1;
        public static readonly int BEST_COMPRESSION = 9;
        public static readonly int DEFAULT_COMPRESSION = -1;
        public static readonly int FILTERED = 1;
        public static readonly int HUFFMAN_ONLY = 2;
        public static readonly int DEFAULT_STRATEGY = 0;
        /// <summary>
        /// Flush modes for the last argument of deflate(byte[], int, int, int); for example,
        /// deflate(buf, 0, buf.Length, SYNC_FLUSH) passes 2 to Java.
        /// </summary>
        public static readonly int NO_FLUSH = 0;
        public static readonly int SYNC_FLUSH = 2;
        public static readonly int FULL_FLUSH = 3;

        static JConstructor ctor0 = JClass.GetConstructor("()V");
        static JConstructor ctor1 = JClass.GetConstructor("(I)V");
        /// <summary>
        /// The (IZ)V constructor takes a compression level and a boolean, and the two-argument C#
        /// constructor hands both to Java in that order.
        /// </summary>
        static JConstructor ctor2 = JClass.GetConstructor("(IZ)V");

        public Deflater() : 
            base(ctor0)
        {
        }
        public Deflater(int arg0) : 
            base(ctor1, arg0)
        {
        }
        public Deflater(int arg0, bool arg1) : 
            base(ctor2, arg0, arg1)
        {
        }

        static JMethod reset_mid0 = JClass.GetMethod("reset", "()V");
        static JMethod end_mid1 = JClass.GetMethod("end", "()V");
        static JMethod deflate_mid2 = JClass.GetMethod("deflate", "([B)I");
        static JMethod deflate_mid3 = JClass.GetMethod("deflate", "([BIII)I");
        static JMethod deflate_mid4 = JClass.GetMethod("deflate", "([BII)I");
        static JMethod finished_mid5 = JClass.GetMethod("finished", "()Z");
        static JMethod needsInput_mid6 = JClass.GetMethod("needsInput", "()Z");
        static JMethod getAdler_mid7 = JClass.GetMethod("getAdler", "()I");
        /// <summary>
        /// getBytesRead and getBytesWritten return long (J), while getTotalIn and getTotalOut
        /// return int (I). The int totals therefore cannot hold counts above 2,147,483,647 bytes.
        /// </summary>
        static JMethod getBytesRead_mid8 = JClass.GetMethod("getBytesRead", "()J");
        static JMethod getBytesWritten_mid9 = JClass.GetMethod("getBytesWritten", "()J");
        static JMethod getTotalIn_mid10 = JClass.GetMethod("getTotalIn", "()I");
        static JMethod getTotalOut_mid11 = JClass.GetMethod("getTotalOut", "()I");
        static JMethod setDictionary_mid12 = JClass.GetMethod("setDictionary", "([B)V");
        static JMethod setDictionary_mid13 = JClass.GetMethod("setDictionary", "([BII)V");
        static JMethod setStrategy_mid14 = JClass.GetMethod("setStrategy", "(I)V");
        static JMethod setLevel_mid15 = JClass.GetMethod("setLevel", "(I)V");
        static JMethod finish_mid16 = JClass.GetMethod("finish", "()V");
        static JMethod setInput_mid17 = JClass.GetMethod("setInput", "([B)V");
        static JMethod setInput_mid18 = JClass.GetMethod("setInput", "([BII)V");

        public virtual void reset() => reset_mid0.CallVoid(this);
        public virtual void end() => end_mid1.CallVoid(this);
        public virtual int deflate(byte[] arg0) => deflate_mid2.CallInt(this, arg0);
        /// <summary>
        /// The four-int form adds a flush mode after the offset and length; the three-int overload
        /// below has no flush argument.
        /// </summary>
        public virtual int deflate(byte[] arg0, int arg1, int arg2, int arg3) => deflate_mid3.CallInt(this, arg0, arg1, arg2, arg3);
        public virtual int deflate(byte[] arg0, int arg1, int arg2) => deflate_mid4.CallInt(this, arg0, arg1, arg2);
        public virtual bool finished() => finished_mid5.CallBoolean(this);
        public virtual bool needsInput() => needsInput_mid6.CallBoolean(this);
        public virtual int getAdler() => getAdler_mid7.CallInt(this);
        public virtual long getBytesRead() => getBytesRead_mid8.CallLong(this);
        public virtual long getBytesWritten() => getBytesWritten_mid9.CallLong(this);
        public virtual int getTotalIn() => getTotalIn_mid10.CallInt(this);
        public virtual int getTotalOut() => getTotalOut_mid11.CallInt(this);
        public virtual void setDictionary(byte[] arg0) => setDictionary_mid12.CallVoid(this, arg0);
        public virtual void setDictionary(byte[] arg0, int arg1, int arg2) => setDictionary_mid13.CallVoid(this, arg0, arg1, arg2);
        public virtual void setStrategy(int arg0) => setStrategy_mid14.CallVoid(this, arg0);
        public virtual void setLevel(int arg0) => setLevel_mid15.CallVoid(this, arg0);
        public virtual void finish() => finish_mid16.CallVoid(this);
        public virtual void setInput(byte[] arg0) => setInput_mid17.CallVoid(this, arg0);
        public virtual void setInput(byte[] arg0, int arg1, int arg2) => setInput_mid18.CallVoid(this, arg0, arg1, arg2);

        protected Deflater(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public Deflater(JObject other) : base(other)
        {
        }
    }
}
