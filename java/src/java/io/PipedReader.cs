/*
 * Wraps the Java piped character reader so C# code can create one, connect it to a PipedWriter and
 * read characters from it. The four constructor handles cover a buffer size, no arguments, a
 * writer with a size, and a writer alone. Each method forwards through a handle resolved once in
 * the static constructor and returns the Java result unchanged.
 */
using Caffeine.Jni;

namespace java.io
{
    public class PipedReader : Reader
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod connect_mid0;
        private static readonly JMethod close_mid1;
        private static readonly JMethod read_mid2;
        private static readonly JMethod read_mid3;
        private static readonly JMethod ready_mid4;

        protected PipedReader (JConstructor ctr, params object[] args) : base (ctr, args)
        {
        }

        public PipedReader (JObject other) : base (other)
        {
        }

        /// <generated/>
        public static JClass JClass { get { return clazz; } }
        /// <generated/>
        static PipedReader ()
        {
            clazz = JClass.ForName ("java/io/PipedReader");
            ctor0 = clazz.GetConstructor ("(I)V");
            ctor1 = clazz.GetConstructor ("()V");
            // The writer comes first and the int second here, so the arguments passed along with
            // ctor2 below must keep that order.
            ctor2 = clazz.GetConstructor ("(Ljava/io/PipedWriter;I)V");
            ctor3 = clazz.GetConstructor ("(Ljava/io/PipedWriter;)V");
            connect_mid0 = clazz.GetMethod ("connect", "(Ljava/io/PipedWriter;)V");
            close_mid1 = clazz.GetMethod ("close", "()V");
            read_mid2 = clazz.GetMethod ("read", "([CII)I");
            read_mid3 = clazz.GetMethod ("read", "()I");
            ready_mid4 = clazz.GetMethod ("ready", "()Z");
        }
        /// <generated/>
        public PipedReader (int arg0) : base (ctor0, arg0)
        {
        }
        /// <generated/>
        public PipedReader () : base (ctor1)
        {
        }
        /// <generated/>
        public PipedReader (PipedWriter arg0, int arg1) : base (ctor2, arg0, arg1)
        {
        }
        /// <generated/>
        public PipedReader (PipedWriter arg0) : base (ctor3, arg0)
        {
        }

        /// <generated/>
        public virtual void connect (PipedWriter arg0)
        {
            // Forwards the writer to the Java connect method; a reader built without a writer
            // relies on this call to be linked to one.
            connect_mid0.CallVoid (this, arg0);
        }
        /// <generated/>
        public override void close ()
        {
            close_mid1.CallVoid (this);
        }
        /// <generated/>
        public override int read (char[] arg0, int arg1, int arg2)
        {
            var __jresult = read_mid2.CallInt (this, arg0, arg1, arg2);
            return __jresult;
        }
        /// <generated/>
        public override int read ()
        {
            var __jresult = read_mid3.CallInt (this);
            return __jresult;
        }
        /// <generated/>
        public override bool ready ()
        {
            var __jresult = ready_mid4.CallBoolean (this);
            return __jresult;
        }
    }
}
