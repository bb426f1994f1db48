/*
 * Exposes Java's printf-style formatter to C#. Constructors that build a new Java formatter each
 * pick one of fourteen constructor handles by argument types, and the methods forward through
 * handles looked up once in the static constructor. The usual order is to construct with a
 * destination, call format any number of times, then flush or close. After close, Java rejects
 * most further calls. Methods returning a Java object wrap the returned reference in a new C#
 * wrapper, so format yields a fresh wrapper around the same formatter.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        public sealed class Formatter : java.lang.Object, java.io.Closeable, java.lang.AutoCloseable, java.io.Flushable
        {
            private static readonly JClass clazz;
            /// <summary>
            /// The number suffixes follow the order of lookup below, not the parameter lists, so
            /// match each handle by its descriptor.
            /// </summary>
            private static readonly JConstructor ctor0, ctor1, ctor2, ctor3, ctor4, ctor5, ctor6, ctor7, ctor8, ctor9, ctor10, ctor11, ctor12, ctor13;
            private static readonly JMethod format_mid0, format_mid1;
            private static readonly JMethod out_mid2;
            private static readonly JMethod close_mid3;
            private static readonly JMethod flush_mid4;
            private static readonly JMethod locale_mid5;
            private static readonly JMethod ioException_mid6;
            private static readonly JMethod toString_mid7;
            
            static Formatter()
            {
                clazz = JClass.ForName("java/util/Formatter");
                ctor0 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;)V");
                ctor1 = clazz.GetConstructor("(Ljava/io/File;)V");
                // In descriptors, L...; names a class, [ marks an array and V a void return. This
                // one takes a file name, a charset name and a locale.
                ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/util/Locale;)V");
                ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
                ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
                ctor5 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/lang/String;)V");
                ctor6 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
                ctor7 = clazz.GetConstructor("(Ljava/io/PrintStream;)V");
                ctor8 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;Ljava/util/Locale;)V");
                ctor9 = clazz.GetConstructor("()V");
                ctor10 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/lang/String;Ljava/util/Locale;)V");
                ctor11 = clazz.GetConstructor("(Ljava/lang/Appendable;Ljava/util/Locale;)V");
                ctor12 = clazz.GetConstructor("(Ljava/util/Locale;)V");
                ctor13 = clazz.GetConstructor("(Ljava/lang/Appendable;)V");
                // Java's format takes its values as a varargs Object array, which is why the
                // descriptor ends in [Ljava/lang/Object; and the C# method takes an explicit
                // array.
                format_mid0 = clazz.GetMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/util/Formatter;");
                format_mid1 = clazz.GetMethod("format", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/util/Formatter;");
                out_mid2 = clazz.GetMethod("out", "()Ljava/lang/Appendable;");
                close_mid3 = clazz.GetMethod("close", "()V");
                flush_mid4 = clazz.GetMethod("flush", "()V");
                locale_mid5 = clazz.GetMethod("locale", "()Ljava/util/Locale;");
                ioException_mid6 = clazz.GetMethod("ioException", "()Ljava/io/IOException;");
                toString_mid7 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                return;
            }
            
            /// <summary>
            /// Writes to the given file using the named charset. Java truncates an existing file or
            /// creates a new one.
            /// </summary>
            public Formatter(java.io.File arg0, java.lang.String arg1) : base(ctor0, new object[] {arg0, arg1})
            {
                return;
            }
            
            public Formatter(java.io.File arg0) : base(ctor1, new object[] {arg0})
            {
                return;
            }
            
            /// <summary>
            /// The first string here is a file name, not a format: output goes to that file in the
            /// named charset, and the locale is the default for format calls that give none.
            /// </summary>
            public Formatter(java.lang.String arg0, java.lang.String arg1, Locale arg2) : base(ctor2, new object[] {arg0, arg1, arg2})
            {
                return;
            }
            
            public Formatter(java.lang.String arg0, java.lang.String arg1) : base(ctor3, new object[] {arg0, arg1})
            {
                return;
            }
            
            /// <summary>
            /// Treats the single string as a file name to write to, using the platform default
            /// charset.
            /// </summary>
            public Formatter(java.lang.String arg0) : base(ctor4, new object[] {arg0})
            {
                return;
            }
            
            public Formatter(java.io.OutputStream arg0, java.lang.String arg1) : base(ctor5, new object[] {arg0, arg1})
            {
                return;
            }
            
            public Formatter(java.io.OutputStream arg0) : base(ctor6, new object[] {arg0})
            {
                return;
            }
            
            public Formatter(java.io.PrintStream arg0) : base(ctor7, new object[] {arg0})
            {
                return;
            }
            
            public Formatter(java.io.File arg0, java.lang.String arg1, Locale arg2) : base(ctor8, new object[] {arg0, arg1, arg2})
            {
                return;
            }
            
            /// <summary>
            /// With no destination, Java supplies an in-memory string builder. Read the text back
            /// through toString or out_.
            /// </summary>
            public Formatter() : base(ctor9)
            {
                return;
            }
            
            public Formatter(java.io.OutputStream arg0, java.lang.String arg1, Locale arg2) : base(ctor10, new object[] {arg0, arg1, arg2})
            {
                return;
            }
            
            /// <summary>
            /// Any Java appendable, such as a string builder, receives the output. The locale
            /// applies to format calls that pass none.
            /// </summary>
            public Formatter(java.lang.Appendable arg0, Locale arg1) : base(ctor11, new object[] {arg0, arg1})
            {
                return;
            }
            
            public Formatter(Locale arg0) : base(ctor12, new object[] {arg0})
            {
                return;
            }
            
            public Formatter(java.lang.Appendable arg0) : base(ctor13, new object[] {arg0})
            {
                return;
            }
            
            protected Formatter(JConstructor ctr, params object[] args) : base(ctr, args)
            {
                return;
            }
            
            /// <summary>
            /// Wraps an existing Java formatter reference, as format does with its result.
            /// </summary>
            public Formatter(JObject other) : base(other)
            {
                return;
            }
            public static JClass JClass
            {
                get
                {
                    return clazz;
                }
            }
            
            /// <summary>
            /// Builds the argument array in Java parameter order, pattern first and then the
            /// values, and calls the varargs method on this formatter. For pattern %d-%s with
            /// values Integer 7 and x, the destination gains 7-x. A value whose type does not fit
            /// its conversion makes the Java side throw.
            /// </summary>
            public java.util.Formatter format(java.lang.String arg0, java.lang.Object[] arg1)
            {
                JMethod _method = format_mid0;
                java.util.Formatter _this = this;
                java.util.Formatter _ret;
                object[] _args = new object[2];
                _args[0] = arg0;
                _args[1] = arg1;
                // Java returns the same formatter, so chained format calls keep writing to one
                // destination.
                _ret = new java.util.Formatter(_method.CallObject(_this, _args));
                return _ret;
            }
            
            /// <summary>
            /// The locale given here applies to this call only. A null locale makes Java apply no
            /// localization.
            /// </summary>
            public java.util.Formatter format(Locale arg0, java.lang.String arg1, java.lang.Object[] arg2)
            {
                JMethod _method = format_mid1;
                java.util.Formatter _this = this;
                java.util.Formatter _ret;
                object[] _args = new object[3];
                _args[0] = arg0;
                _args[1] = arg1;
                _args[2] = arg2;
                _ret = new java.util.Formatter(_method.CallObject(_this, _args));
                return _ret;
            }
            
            /// <summary>
            /// The trailing underscore is needed because out is a C# keyword. The result is wrapped
            /// in the generic appendable adapter whatever the Java destination class.
            /// </summary>
            public java.lang.Appendable out_()
            {
                java.lang.AppendableJNIImpl _ret = new java.lang.AppendableJNIImpl(out_mid2.CallObject(this));
                return _ret;
            }
            
            /// <summary>
            /// Closes the destination when it is closeable. After this, Java throws on other calls
            /// except ioException, and a repeated close has no effect.
            /// </summary>
            public void close()
            {
                close_mid3.CallVoid(this);
                return;
            }
            
            public void flush()
            {
                flush_mid4.CallVoid(this);
                return;
            }
            
            public Locale locale()
            {
                Locale _ret = new Locale(locale_mid5.CallObject(this));
                return _ret;
            }
            
            /// <summary>
            /// Java's formatter does not throw write errors from its destination; it records the
            /// last one here. Check it after formatting, because format itself does not report the
            /// error.
            /// </summary>
            public java.io.IOException ioException()
            {
                java.io.IOException _ret = new java.io.IOException(ioException_mid6.CallObject(this));
                return _ret;
            }
            
            /// <summary>
            /// For the no-destination constructor this returns the text formatted so far. Otherwise
            /// Java returns the destination's own string form.
            /// </summary>
            public override java.lang.String toString()
            {
                java.lang.String _ret = new java.lang.String(toString_mid7.CallObject(this));
                return _ret;
            }
            
            /// <summary>
            /// Wraps the nested Java enum that names the layout of big-decimal output. Only static
            /// lookups are exposed, so instances come from values or valueOf.
            /// </summary>
            public sealed class BigDecimalLayoutForm : java.lang.Enum
            {
                private static readonly JClass clazz;
                private static readonly JMethod values_mid0;
                private static readonly JMethod valueOf_mid1;
                
                static BigDecimalLayoutForm()
                {
                    clazz = JClass.ForName("java/util/Formatter$BigDecimalLayoutForm");
                    values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/util/Formatter$BigDecimalLayoutForm;");
                    valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/util/Formatter$BigDecimalLayoutForm;");
                    return;
                }
                
                protected BigDecimalLayoutForm(JConstructor ctr, params object[] args) : base(ctr, args)
                {
                    return;
                }
                
                public BigDecimalLayoutForm(JObject other) : base(other)
                {
                    return;
                }
                public static JClass JClass
                {
                    get
                    {
                        return clazz;
                    }
                }
                
                public static java.util.Formatter.BigDecimalLayoutForm[] values()
                {
                    // The typed null stands for the missing instance of a static call. The
                    // returned Java array is wrapped, and its elements are cast to the enum array
                    // type.
                    JObjectArray _ret1 = new JObjectArray(values_mid0.CallObject((JObject) null));
                    return (java.util.Formatter.BigDecimalLayoutForm[]) _ret1.Elements;
                }
                
                /// <summary>
                /// Names are case-sensitive, and Java throws when the name matches no constant.
                /// </summary>
                public static java.util.Formatter.BigDecimalLayoutForm valueOf(java.lang.String arg0)
                {
                    JMethod _method = valueOf_mid1;
                    java.util.Formatter.BigDecimalLayoutForm _ret;
                    object[] _args = new object[1];
                    _args[0] = arg0;
                    _ret = new java.util.Formatter.BigDecimalLayoutForm(_method.CallObject((JObject) null, _args));
                    return _ret;
                }
            }
        }
    }
}
