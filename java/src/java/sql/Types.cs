/*
 * Exposes the JDBC SQL type codes of java/sql/Types as C# static readonly ints. The values are set
 * directly in C# in the static constructor rather than read from the JVM, so each must be kept
 * equal to the Java constant of the same name by hand. The class handle is still resolved so the
 * type can be used like the other wrappers.
 */
namespace java.sql {
    using Caffeine.Jni;

    public class Types : java.lang.Object {
        private static readonly JClass clazz;
        public static readonly int BIT;
        public static readonly int TINYINT;
        public static readonly int SMALLINT;
        public static readonly int INTEGER;
        public static readonly int BIGINT;
        public static readonly int FLOAT;
        public static readonly int REAL;
        public static readonly int DOUBLE;
        public static readonly int NUMERIC;
        public static readonly int DECIMAL;
        public static readonly int CHAR;
        public static readonly int VARCHAR;
        public static readonly int LONGVARCHAR;
        public static readonly int DATE;
        public static readonly int TIME;
        public static readonly int TIMESTAMP;
        public static readonly int BINARY;
        public static readonly int VARBINARY;
        public static readonly int LONGVARBINARY;
        public static readonly int NULL;
        public static readonly int OTHER;
        public static readonly int JAVA_OBJECT;
        public static readonly int DISTINCT;
        public static readonly int STRUCT;
        public static readonly int ARRAY;
        public static readonly int BLOB;
        public static readonly int CLOB;
        public static readonly int REF;
        public static readonly int DATALINK;
        public static readonly int BOOLEAN;
        public static readonly int ROWID;
        public static readonly int NCHAR;
        public static readonly int NVARCHAR;
        public static readonly int LONGNVARCHAR;
        public static readonly int NCLOB;
        public static readonly int SQLXML;

        /// <summary>
        /// The codes are neither ordered nor contiguous: some are negative (BIT is -7, LONGNVARCHAR
        /// is -16), NULL is 0, and the object-like types start at 2000. Code that switches on them
        /// cannot assume a range.
        /// </summary>
        static Types() {
            BIT = -7;
            TINYINT = -6;
            SMALLINT = 5;
            INTEGER = 4;
            BIGINT = -5;
            FLOAT = 6;
            REAL = 7;
            DOUBLE = 8;
            NUMERIC = 2;
            DECIMAL = 3;
            CHAR = 1;
            VARCHAR = 12;
            LONGVARCHAR = -1;
            DATE = 91;
            TIME = 92;
            TIMESTAMP = 93;
            BINARY = -2;
            VARBINARY = -3;
            LONGVARBINARY = -4;
            NULL = 0;
            OTHER = 1111;
            JAVA_OBJECT = 2000;
            DISTINCT = 2001;
            STRUCT = 2002;
            ARRAY = 2003;
            BLOB = 2004;
            CLOB = 2005;
            REF = 2006;
            DATALINK = 70;
            BOOLEAN = 16;
            ROWID = -8;
            NCHAR = -15;
            NVARCHAR = -9;
            LONGNVARCHAR = -16;
            NCLOB = 2011;
            SQLXML = 2009;
            // Resolved after the constants are set. If the lookup throws, the type initializer
            // fails and none of the constants can be read afterwards.
            clazz = JClass.ForName("java/sql/Types");
        }

        protected Types(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        /// <summary>
        /// Wraps an existing JVM reference; no public constructor creates a new Types instance.
        /// </summary>
        public Types(JObject other) : base(other) {
        }

        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
