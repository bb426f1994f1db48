/*
 * Wraps the Java buffered input stream class so C# code can build one over another InputStream and
 * call its reading, marking and skipping methods. The static constructor resolves the Java class
 * once, then two constructor handles and eight method handles by name and JNI type descriptor.
 * Every override below forwards its arguments through the matching handle and returns the Java
 * result unchanged, so no buffer or state is kept on the C# side.
 */
using Caffeine.Jni;

namespace java.io
{
    public class BufferedInputStream : FilterInputStream
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod close_mid0;
        private static readonly JMethod mark_mid1;
        private static readonly JMethod reset_mid2;
        private static readonly JMethod available_mid3;
        private static readonly JMethod read_mid4;
        private static readonly JMethod read_mid5;
        private static readonly JMethod skip_mid6;
        private static readonly JMethod markSupported_mid7;

        /// <summary>
        /// Receives a constructor handle and its arguments for the base class; the public generated
        /// constructors pass ctor0 or ctor1 here, with arguments in descriptor order.
        /// </summary>
        protected BufferedInputStream (JConstructor ctr, params object[] args) : base (ctr, args)
        {
        }

        /// <summary>
        /// Passes an existing JObject to the base instead of a constructor handle and arguments.
        /// </summary>
        public BufferedInputStream (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static BufferedInputStream ()
        {
            // Must come first because every lookup below reads clazz. Being a static constructor,
            // it runs before any instance constructor, so ctor0 and ctor1 are set by the time the
            // public constructors hand them to the base.
            clazz = JClass.ForName ("java/io/BufferedInputStream");
            ctor0 = clazz.GetConstructor ("(Ljava/io/InputStream;)V");
            ctor1 = clazz.GetConstructor ("(Ljava/io/InputStream;I)V");
            close_mid0 = clazz.GetMethod ("close", "()V");
            mark_mid1 = clazz.GetMethod ("mark", "(I)V");
            reset_mid2 = clazz.GetMethod ("reset", "()V");
            available_mid3 = clazz.GetMethod ("available", "()I");
            read_mid4 = clazz.GetMethod ("read", "()I");
            read_mid5 = clazz.GetMethod ("read", "([BII)I");
            // J is a Java long, so skip takes and returns a 64-bit count.
            skip_mid6 = clazz.GetMethod ("skip", "(J)J");
            markSupported_mid7 = clazz.GetMethod ("markSupported", "()Z");
        }
        /// <generated/>
        public BufferedInputStream (InputStream arg0) : base (ctor0, arg0)
        {
        }
        /// <generated/>
        public BufferedInputStream (InputStream arg0, int arg1) : base (ctor1, arg0, arg1)
        {
        }

        /// <generated/>
        public override void close ()
        {
            close_mid0.CallVoid (this);
        }
        /// <generated/>
        public override void mark (int arg0)
        {
            mark_mid1.CallVoid (this, arg0);
        }
        /// <generated/>
        public override void reset ()
        {
            reset_mid2.CallVoid (this);
        }
        /// <generated/>
        public override int available ()
        {
            var __jresult = available_mid3.CallInt (this);
            return __jresult;
        }
        /// <generated/>
        public override int read ()
        {
            var __jresult = read_mid4.CallInt (this);
            return __jresult;
        }
        /// <generated/>
        public override int read (byte[] arg0, int arg1, int arg2)
        {
            var __jresult = read_mid5.CallInt (this, arg0, arg1, arg2);
            return __jresult;
        }
        /// <generated/>
        public override long skip (long arg0)
        {
            var __jresult = skip_mid6.CallLong (this, arg0);
            return __jresult;
        }
        /// <generated/>
        public override bool markSupported ()
        {
            var __jresult = markSupported_mid7.CallBoolean (this);
            return __jresult;
        }
    }
}
