using System;
using Caffeine;
using Caffeine.Jni;

#pragma warning disable 618

///<summary>Stub code generated from FormattableFlags.class</summary>
namespace java.util
{
    ///<summary>FormattableFlags are passed to the Formattable#formatTo(Formatter,int,int,int) method and modify the output format for Formattables. Implementations of Formattable must throw an IllegalFormatException if an unsupported combination of flags has been passed.</summary>
    public class FormattableFlags : java.lang.Object
    {
        private static readonly JClass clazz;
        /// <summary>
        /// Bit flags meant to be combined with bitwise OR; LEFT_JUSTIFY | ALTERNATE gives 5.
        /// </summary>
        public static readonly int LEFT_JUSTIFY;
        public static readonly int UPPERCASE;
        public static readonly int ALTERNATE;

#pragma warning disable 612

        static FormattableFlags()
        {
            // These values are set locally rather than read from the Java class, so they must stay
            // equal to the Java constants.
            LEFT_JUSTIFY = 1;
            UPPERCASE = 2;
            ALTERNATE = 4;
            // The class handle is looked up after the constants are set, so the flags hold their
            // values even if that lookup throws.
            clazz = JClass.ForName("java/util/FormattableFlags");
        }

#pragma warning restore 612

        protected FormattableFlags(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public FormattableFlags(JObject other) : base(other) {}

        public new static JClass JClass { get { return clazz; } }
    }
}
