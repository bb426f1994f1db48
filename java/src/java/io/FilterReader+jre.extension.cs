/*
 * Exposes the Java class java/io/FilterReader to .NET code as an abstract Reader subclass whose
 * overrides each forward to the Java method of the same name through JNI. The static constructor
 * resolves the class and one method handle per Java method once. Each handle is keyed by name and
 * JNI type descriptor and is shared by every instance. Each override invokes its handle on this
 * wrapper and passes arguments through unchanged. The Call variant used (CallVoid, CallInt,
 * CallLong, CallBoolean) fixes the .NET type of the result.
 */
using Caffeine.Jni;

namespace java.io
{
    abstract public class FilterReader : Reader  // FilterReader extends Reader
    {
        private static readonly JClass clazz;
        private static readonly JMethod close_mid0;
        private static readonly JMethod mark_mid1;
        private static readonly JMethod reset_mid2;
        private static readonly JMethod read_mid3;
        private static readonly JMethod read_mid4;
        private static readonly JMethod skip_mid5;
        private static readonly JMethod markSupported_mid6;
        private static readonly JMethod ready_mid7;

        /// <summary>
        /// Runs once, before the type is first used, so every handle is resolved before any
        /// override can call it. In each descriptor the types in parentheses are the parameters and
        /// the letter after them is the return type; for example, (I)V takes an int and returns
        /// void.
        /// </summary>
        static FilterReader()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/FilterReader");
            close_mid0 = clazz.GetMethod("close", "()V");
            mark_mid1 = clazz.GetMethod("mark", "(I)V");
            reset_mid2 = clazz.GetMethod("reset", "()V");
            read_mid3 = clazz.GetMethod("read", "([CII)I");
            read_mid4 = clazz.GetMethod("read", "()I");
            skip_mid5 = clazz.GetMethod("skip", "(J)J");
            markSupported_mid6 = clazz.GetMethod("markSupported", "()Z");
            ready_mid7 = clazz.GetMethod("ready", "()Z");
        }

        /// <summary>
        /// Lets subclasses build a new Java object through a constructor handle they resolved
        /// themselves; FilterReader has no constructor handle of its own.
        /// </summary>
        protected FilterReader(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps a Java object that already exists instead of creating one.
        /// </summary>
        public FilterReader(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        override public void close()
        {
            close_mid0.CallVoid(this);
        }

        override public void mark(int arg0)
        {
            mark_mid1.CallVoid(this, arg0);
        }

        override public void reset()
        {
            reset_mid2.CallVoid(this);
        }

        override public int read(char[] arg0, int arg1, int arg2)
        {
            return read_mid3.CallInt(this, arg0, arg1, arg2);
        }

        override public int read()
        {
            return read_mid4.CallInt(this);
        }

        /// <summary>
        /// (J)J: a long goes in, and the long that Java returns is handed back unchanged.
        /// </summary>
        override public long skip(long arg0)
        {
            return skip_mid5.CallLong(this, arg0);
        }

        override public bool markSupported()
        {
            return markSupported_mid6.CallBoolean(this);
        }

        override public bool ready()
        {
            return ready_mid7.CallBoolean(this);
        }
    }
}
