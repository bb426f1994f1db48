/*
 * Exposes Java's compiled regular expression to C#. The static constructor sets the flag constants
 * and resolves the class and its method handles. compile, matches and quote are static Java calls
 * made with a null target, and the other members act on the wrapped pattern. A Pattern comes from
 * compile or from wrapping an existing reference, and matcher then yields a Matcher for one input.
 */
using System;
using Caffeine.Jni;

namespace java.util.regex
{
    public sealed class Pattern : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        /// <summary>
        /// Each flag constant is a single bit, so flags can be combined with bitwise or and passed
        /// to compile(String, int).
        /// </summary>
        public static readonly int UNIX_LINES;
        public static readonly int CASE_INSENSITIVE;
        public static readonly int COMMENTS;
        public static readonly int MULTILINE;
        public static readonly int LITERAL;
        public static readonly int DOTALL;
        public static readonly int UNICODE_CASE;
        public static readonly int CANON_EQ;
        public static readonly int UNICODE_CHARACTER_CLASS;

        private static readonly JMethod flags_mid0;
        private static readonly JMethod compile_mid1;
        private static readonly JMethod compile_mid2;
        private static readonly JMethod matcher_mid3;
        private static readonly JMethod matches_mid4;
        private static readonly JMethod split_mid5;
        private static readonly JMethod split_mid6;
        private static readonly JMethod quote_mid7;
        private static readonly JMethod pattern_mid8;
        private static readonly JMethod toString_mid9;

        static Pattern()
        {
            // The flag values are set here in C#, not read from the Java class, so they must stay
            // equal to Java's own constants; for example, CASE_INSENSITIVE | MULTILINE is 2 | 8 =
            // 10.
            UNIX_LINES = 1;
            CASE_INSENSITIVE = 2;
            COMMENTS = 4;
            MULTILINE = 8;
            LITERAL = 16;
            DOTALL = 32;
            UNICODE_CASE = 64;
            CANON_EQ = 128;
            UNICODE_CHARACTER_CLASS = 256;
            clazz = JClass.ForName("java/util/regex/Pattern");
            flags_mid0 = clazz.GetMethod("flags", "()I");
            compile_mid1 = clazz.GetStaticMethod("compile", "(Ljava/lang/String;)Ljava/util/regex/Pattern;");
            compile_mid2 = clazz.GetStaticMethod("compile", "(Ljava/lang/String;I)Ljava/util/regex/Pattern;");
            matcher_mid3 = clazz.GetMethod("matcher", "(Ljava/lang/CharSequence;)Ljava/util/regex/Matcher;");
            matches_mid4 = clazz.GetStaticMethod("matches", "(Ljava/lang/String;Ljava/lang/CharSequence;)Z");
            split_mid5 = clazz.GetMethod("split", "(Ljava/lang/CharSequence;I)[Ljava/lang/String;");
            split_mid6 = clazz.GetMethod("split", "(Ljava/lang/CharSequence;)[Ljava/lang/String;");
            quote_mid7 = clazz.GetStaticMethod("quote", "(Ljava/lang/String;)Ljava/lang/String;");
            pattern_mid8 = clazz.GetMethod("pattern", "()Ljava/lang/String;");
            toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        }
        protected Pattern(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Pattern(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        public int flags()
        {
            // Returns the flags the pattern was compiled with: the int passed to compile, or 0
            // after the single-argument compile.
            int __ret = flags_mid0.CallInt(this);
            return __ret;
        }
        public static Pattern compile(java.lang.String arg0)
        {
            Pattern __ret = new Pattern(compile_mid1.CallObject(null, arg0));
            return __ret;
        }
        public static Pattern compile(java.lang.String arg0, int arg1)
        {
            // arg1 is the bitwise or of flag constants; for instance, compile(p, CASE_INSENSITIVE)
            // gives flags 2.
            Pattern __ret = new Pattern(compile_mid2.CallObject(null, arg0, arg1));
            return __ret;
        }
        public Matcher matcher(java.lang.CharSequence arg0)
        {
            Matcher __ret = new Matcher(matcher_mid3.CallObject(this, arg0));
            return __ret;
        }
        public static bool matches(java.lang.String arg0, java.lang.CharSequence arg1)
        {
            // Compiles arg0 and tests whether it matches the whole of arg1, not just part of it.
            bool __ret = matches_mid4.CallBoolean(null, arg0, arg1);
            return __ret;
        }
        public java.lang.String[] split(java.lang.CharSequence arg0, int arg1)
        {
            // The Java call returns an array reference, which is wrapped as a JObjectArray whose
            // elements are returned as strings. arg1 is Java's split limit: splitting "a,b,c" on a
            // comma with limit 2 gives "a" and "b,c".
            JObjectArray __ret = new JObjectArray(split_mid5.CallObject(this, arg0, arg1));
            return (java.lang.String[])__ret.Elements;
        }
        public java.lang.String[] split(java.lang.CharSequence arg0)
        {
            // Same as split with a limit of 0, which in Java also drops trailing empty strings.
            JObjectArray __ret = new JObjectArray(split_mid6.CallObject(this, arg0));
            return (java.lang.String[])__ret.Elements;
        }
        public static java.lang.String quote(java.lang.String arg0)
        {
            // Returns a pattern string that matches arg0 literally, so regex characters in it lose
            // their special meaning.
            java.lang.String __ret = new java.lang.String(quote_mid7.CallObject(null, arg0));
            return __ret;
        }
        public java.lang.String pattern()
        {
            java.lang.String __ret = new java.lang.String(pattern_mid8.CallObject(this));
            return __ret;
        }
        public override java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid9.CallObject(this));
            return __ret;
        }
    }
}
