/*
 * Wraps java.lang.IndexOutOfBoundsException. The static constructor resolves the no-argument and
 * String Java constructors, and each public constructor passes its matching ID up the
 * RuntimeException chain.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.lang
{
    public class IndexOutOfBoundsException : RuntimeException
    {
        private static readonly JClass clazz;

        static IndexOutOfBoundsException()
        {
            clazz = JClass.ForName("java/lang/IndexOutOfBoundsException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
        }

        public IndexOutOfBoundsException()
            : base(ctor0)
        {
        }

        private static readonly JConstructor ctor0;

        public IndexOutOfBoundsException(String arg0)
            : base(ctor1, arg0)
        {
        }

        private static readonly JConstructor ctor1;

        /// <summary>
        /// Lets subclasses such as StringIndexOutOfBoundsException supply the constructor ID they
        /// resolved, in place of this class's ctor0 or ctor1.
        /// </summary>
        protected IndexOutOfBoundsException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public IndexOutOfBoundsException(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
