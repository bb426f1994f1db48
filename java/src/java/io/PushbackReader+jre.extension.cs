/*
 * Wraps java/io/PushbackReader, a FilterReader subclass, so .NET code can create it around another
 * Reader and push characters back into it. Construction picks one of two Java constructors
 * resolved by descriptor. The other members forward to method handles the static constructor
 * looked up on this class, rather than reusing FilterReader's handles. The class declares no
 * instance fields, so any reader state lives in the wrapped Java object.
 */
using Caffeine.Jni;

namespace java.io
{
    public class PushbackReader : FilterReader  // PushbackReader extends FilterReader
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod unread_mid0;
        private static readonly JMethod unread_mid1;
        private static readonly JMethod unread_mid2;
        private static readonly JMethod close_mid3;
        private static readonly JMethod mark_mid4;
        private static readonly JMethod reset_mid5;
        private static readonly JMethod read_mid6;
        private static readonly JMethod read_mid7;
        private static readonly JMethod skip_mid8;
        private static readonly JMethod markSupported_mid9;
        private static readonly JMethod ready_mid10;

        static PushbackReader()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/PushbackReader");
            // (Ljava/io/Reader;I)V takes a Reader and an int and returns void, as every
            // constructor does in JNI.
            ctor0 = clazz.GetConstructor("(Ljava/io/Reader;I)V");
            // Same as ctor0 but without the int parameter.
            ctor1 = clazz.GetConstructor("(Ljava/io/Reader;)V");
            unread_mid0 = clazz.GetMethod("unread", "(I)V");
            unread_mid1 = clazz.GetMethod("unread", "([CII)V");
            unread_mid2 = clazz.GetMethod("unread", "([C)V");
            close_mid3 = clazz.GetMethod("close", "()V");
            mark_mid4 = clazz.GetMethod("mark", "(I)V");
            reset_mid5 = clazz.GetMethod("reset", "()V");
            read_mid6 = clazz.GetMethod("read", "([CII)I");
            read_mid7 = clazz.GetMethod("read", "()I");
            skip_mid8 = clazz.GetMethod("skip", "(J)J");
            markSupported_mid9 = clazz.GetMethod("markSupported", "()Z");
            ready_mid10 = clazz.GetMethod("ready", "()Z");
        }

        /// <summary>
        /// Puts the Reader and the int into the argument array in the order the
        /// (Ljava/io/Reader;I)V descriptor expects, for example (reader, 4).
        /// </summary>
        public PushbackReader(Reader arg0, int arg1) : base(ctor0, new object[] { arg0, arg1 })
        {
        }

        /// <summary>
        /// Passes the Reader as the only element of the argument array for ctor1.
        /// </summary>
        public PushbackReader(Reader arg0) : base(ctor1, new object[] { arg0 })
        {
        }

        protected PushbackReader(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public PushbackReader(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// (I)V: the character to push back travels as an int.
        /// </summary>
        virtual public void unread(int arg0)
        {
            unread_mid0.CallVoid(this, arg0);
        }

        /// <summary>
        /// The array and the two ints go across in the order given by ([CII)V.
        /// </summary>
        virtual public void unread(char[] arg0, int arg1, int arg2)
        {
            unread_mid1.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// The char array is passed as the one element of an explicit argument array, matching
        /// ([C)V, which takes a single argument.
        /// </summary>
        virtual public void unread(char[] arg0)
        {
            unread_mid2.CallVoid(this, new object[] { arg0 });
        }

        override public void close()
        {
            close_mid3.CallVoid(this);
        }

        override public void mark(int arg0)
        {
            mark_mid4.CallVoid(this, arg0);
        }

        override public void reset()
        {
            reset_mid5.CallVoid(this);
        }

        /// <summary>
        /// Uses read_mid6, which was resolved on java/io/PushbackReader, not FilterReader's
        /// read_mid3, even though the name and descriptor are the same.
        /// </summary>
        override public int read(char[] arg0, int arg1, int arg2)
        {
            return read_mid6.CallInt(this, arg0, arg1, arg2);
        }

        override public int read()
        {
            return read_mid7.CallInt(this);
        }

        override public long skip(long arg0)
        {
            return skip_mid8.CallLong(this, arg0);
        }

        override public bool markSupported()
        {
            return markSupported_mid9.CallBoolean(this);
        }

        override public bool ready()
        {
            return ready_mid10.CallBoolean(this);
        }
    }
}
