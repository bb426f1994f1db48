/*
 * Mirrors the Java DatatypeConstants holder for XML date and duration work. Its int constants are
 * fixed C# values, and only the class handle is resolved through JNI. The nested Field wrapper
 * reaches its Java counterpart through two method IDs that are resolved once in its own static
 * constructor.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace javax.xml.datatype
{
    public sealed class DatatypeConstants : java.lang.Object
    {
        private static readonly JClass clazz;
        /// <summary>
        /// Wraps a Java DatatypeConstants$Field object. The "$" in the JNI name marks a nested Java
        /// class, and its getters forward each call to the wrapped instance.
        /// </summary>
        public sealed class Field : java.lang.Object
        {
            private static readonly JClass clazz;
            private static readonly JMethod getId_mid0;
            private static readonly JMethod toString_mid1;
            public static JClass JClass { get { return clazz; } }
            static Field()
            {
                clazz = JClass.ForName("javax/xml/datatype/DatatypeConstants$Field");
                getId_mid0 = clazz.GetMethod("getId", "()I");
                toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            }
            /// <summary>
            /// Passes the constructor handle and arguments to the base class, so a derived wrapper
            /// can create a new Java object rather than wrap an existing one.
            /// </summary>
            protected Field(JConstructor ctr, params object[] args) : base(ctr, args) {}
            public Field(JObject other) : base(other){}
            public int getId()
            {
                int _retval = getId_mid0.CallInt(this);
                return _retval;
            }
            public override java.lang.String toString()
            {
                // The returned reference is wrapped in the C# java.lang.String proxy, not
                // converted to a .NET string.
                java.lang.String _retval = new java.lang.String(toString_mid1.CallObject(this));
                return _retval;
            }
        }
        /// <summary>
        /// Months are numbered from 1, so JANUARY is 1 and DECEMBER is 12, not 0 to 11.
        /// </summary>
        public static readonly int JANUARY = 1;
        public static readonly int FEBRUARY = 2;
        public static readonly int MARCH = 3;
        public static readonly int APRIL = 4;
        public static readonly int MAY = 5;
        public static readonly int JUNE = 6;
        public static readonly int JULY = 7;
        public static readonly int AUGUST = 8;
        public static readonly int SEPTEMBER = 9;
        public static readonly int OCTOBER = 10;
        public static readonly int NOVEMBER = 11;
        public static readonly int DECEMBER = 12;
        /// <summary>
        /// These are the results of a partial-order comparison. INDETERMINATE (2) means the two
        /// values cannot be ordered, which is separate from LESSER, EQUAL and GREATER.
        /// </summary>
        public static readonly int LESSER = -1;
        public static readonly int EQUAL = 0;
        public static readonly int GREATER = 1;
        public static readonly int INDETERMINATE = 2;
        /// <summary>
        /// This is int.MinValue, the lowest 32-bit value. It marks a field that holds no value.
        /// </summary>
        public static readonly int FIELD_UNDEFINED = -2147483648;
        public static readonly int MAX_TIMEZONE_OFFSET = -840;
        public static readonly int MIN_TIMEZONE_OFFSET = 840;
        public static JClass JClass { get { return clazz; } }
        static DatatypeConstants()
        {
            // Only the class handle is needed here, because this wrapper calls no Java methods.
            clazz = JClass.ForName("javax/xml/datatype/DatatypeConstants");
        }
        protected DatatypeConstants(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public DatatypeConstants(JObject other) : base(other){}
    }
}
