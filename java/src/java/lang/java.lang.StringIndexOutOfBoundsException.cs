/*
 * Wraps java.lang.StringIndexOutOfBoundsException, resolving three Java constructors once. Each C#
 * constructor routes its argument up through IndexOutOfBoundsException's protected constructor,
 * together with its own ID.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.lang
{
    public class StringIndexOutOfBoundsException : IndexOutOfBoundsException
    {
        private static readonly JClass clazz;

        static StringIndexOutOfBoundsException()
        {
            clazz = JClass.ForName("java/lang/StringIndexOutOfBoundsException");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // (I)V takes one Java int, so arg0 of the int overload maps straight onto it.
            ctor2 = clazz.GetConstructor("(I)V");
        }

        public StringIndexOutOfBoundsException()
            : base(ctor0)
        {
        }

        private static readonly JConstructor ctor0;

        public StringIndexOutOfBoundsException(String arg0)
            : base(ctor1, arg0)
        {
        }

        private static readonly JConstructor ctor1;

        public StringIndexOutOfBoundsException(int arg0)
            : base(ctor2, arg0)
        {
        }

        private static readonly JConstructor ctor2;

        protected StringIndexOutOfBoundsException(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public StringIndexOutOfBoundsException(JObject other)
            : base(other)
        {
        }


        /// <summary>
        /// Hides the base JClass, so StringIndexOutOfBoundsException.JClass gives this class's
        /// handle rather than IndexOutOfBoundsException's.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
