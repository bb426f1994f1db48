/*
 * Wraps a Java Inflater, which decompresses deflate data, by forwarding each call through JNI to
 * the Java object that holds the decompression state. Input goes in through setInput, and output
 * comes out of inflate into a buffer the caller supplies. needsInput, needsDictionary, finished
 * and getRemaining tell the caller what to do next.
 */
using System;
using Caffeine.Jni;

namespace java.util.zip
{
    public class Inflater : java.lang.Object
    {
        public static JClass JClass { get; } = JClass.ForName("java/util/zip/Inflater");

        /// <summary>
        /// The handles are listed with the boolean constructor first, the reverse of Deflater, so
        /// ctor0 here is (Z)V and ctor1 is the no-argument one.
        /// </summary>
        static JConstructor ctor0 = JClass.GetConstructor("(Z)V");
        static JConstructor ctor1 = JClass.GetConstructor("()V");

        /// <summary>
        /// The boolean goes to Java unchanged; in Java's Inflater it selects raw deflate data
        /// without the zlib header and checksum.
        /// </summary>
        public Inflater(bool arg0) : 
            base(ctor0, arg0)
        {
        }
        public Inflater() : 
            base(ctor1)
        {
        }

        static JMethod reset_mid0 = JClass.GetMethod("reset", "()V");
        static JMethod end_mid1 = JClass.GetMethod("end", "()V");
        static JMethod finished_mid2 = JClass.GetMethod("finished", "()Z");
        static JMethod needsInput_mid3 = JClass.GetMethod("needsInput", "()Z");
        static JMethod getAdler_mid4 = JClass.GetMethod("getAdler", "()I");
        static JMethod getBytesRead_mid5 = JClass.GetMethod("getBytesRead", "()J");
        static JMethod getBytesWritten_mid6 = JClass.GetMethod("getBytesWritten", "()J");
        static JMethod getTotalIn_mid7 = JClass.GetMethod("getTotalIn", "()I");
        static JMethod getTotalOut_mid8 = JClass.GetMethod("getTotalOut", "()I");
        static JMethod setDictionary_mid9 = JClass.GetMethod("setDictionary", "([B)V");
        static JMethod setDictionary_mid10 = JClass.GetMethod("setDictionary", "([BII)V");
        static JMethod inflate_mid11 = JClass.GetMethod("inflate", "([B)I");
        static JMethod inflate_mid12 = JClass.GetMethod("inflate", "([BII)I");
        static JMethod setInput_mid13 = JClass.GetMethod("setInput", "([B)V");
        static JMethod setInput_mid14 = JClass.GetMethod("setInput", "([BII)V");
        static JMethod getRemaining_mid15 = JClass.GetMethod("getRemaining", "()I");
        /// <summary>
        /// When inflate returns 0 and needsDictionary is true, the caller must call setDictionary
        /// with the dictionary used during compression before inflating further.
        /// </summary>
        static JMethod needsDictionary_mid16 = JClass.GetMethod("needsDictionary", "()Z");

        public virtual void reset() => reset_mid0.CallVoid(this);
        public virtual void end() => end_mid1.CallVoid(this);
        public virtual bool finished() => finished_mid2.CallBoolean(this);
        public virtual bool needsInput() => needsInput_mid3.CallBoolean(this);
        public virtual int getAdler() => getAdler_mid4.CallInt(this);
        /// <summary>
        /// These are long counterparts of getTotalIn and getTotalOut, whose int results cannot
        /// count past 2,147,483,647 bytes.
        /// </summary>
        public virtual long getBytesRead() => getBytesRead_mid5.CallLong(this);
        public virtual long getBytesWritten() => getBytesWritten_mid6.CallLong(this);
        public virtual int getTotalIn() => getTotalIn_mid7.CallInt(this);
        public virtual int getTotalOut() => getTotalOut_mid8.CallInt(this);
        public virtual void setDictionary(byte[] arg0) => setDictionary_mid9.CallVoid(this, arg0);
        public virtual void setDictionary(byte[] arg0, int arg1, int arg2) => setDictionary_mid10.CallVoid(this, arg0, arg1, arg2);
        public virtual int inflate(byte[] arg0) => inflate_mid11.CallInt(this, arg0);
        public virtual int inflate(byte[] arg0, int arg1, int arg2) => inflate_mid12.CallInt(this, arg0, arg1, arg2);
        public virtual void setInput(byte[] arg0) => setInput_mid13.CallVoid(this, arg0);
        public virtual void setInput(byte[] arg0, int arg1, int arg2) => setInput_mid14.CallVoid(this, arg0, arg1, arg2);
        /// <summary>
        /// Reports how many bytes passed to setInput are still unread, such as trailing data left
        /// after the compressed stream ends.
        /// </summary>
        public virtual int getRemaining() => getRemaining_mid15.CallInt(this);
        public virtual bool needsDictionary() => needsDictionary_mid16.CallBoolean(this);

        protected Inflater(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public Inflater(JObject other) : base(other)
        {
        }
    }
}
