/*
 * Exposes a Java in-memory byte stream to C# by forwarding every member to a live Java object
 * through JNI. The static constructor resolves the Java class and each constructor and method ID
 * once, by name and JNI type signature. The instance members then call those cached IDs with this
 * as the receiver. Public constructors create a new Java object, while the JObject constructor
 * wraps a reference that already exists.
 */
using Caffeine.Jni;

namespace java.io {
        public class ByteArrayInputStream : InputStream
        {
                /// <summary>
                /// Resolved once in the static constructor and shared by all instances; if any
                /// lookup there throws, the type cannot be initialized and every later use of it
                /// fails.
                /// </summary>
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

                static ByteArrayInputStream()
                {
                        clazz = JClass.ForName("java/io/ByteArrayInputStream");
                        ctor0 = clazz.GetConstructor("([B)V");
                        // Signature ([BII)V takes the array, a start offset and a length; for
                        // example a 10-byte array with offset 2 and length 5 streams bytes 2
                        // through 6.
                        ctor1 = clazz.GetConstructor("([BII)V");
                        close_mid0 = clazz.GetMethod("close", "()V");
                        mark_mid1 = clazz.GetMethod("mark", "(I)V");
                        reset_mid2 = clazz.GetMethod("reset", "()V");
                        available_mid3 = clazz.GetMethod("available", "()I");
                        read_mid4 = clazz.GetMethod("read", "([BII)I");
                        read_mid5 = clazz.GetMethod("read", "()I");
                        skip_mid6 = clazz.GetMethod("skip", "(J)J");
                        markSupported_mid7 = clazz.GetMethod("markSupported", "()Z");
                }

                public ByteArrayInputStream(byte[] arg0) : base(ctor0, arg0) { }
                public ByteArrayInputStream(byte[] arg0, int arg1, int arg2) : base(ctor1, arg0, arg1, arg2) { }

                /// <summary>
                /// Lets a subclass hand its own Java constructor and arguments up the chain instead
                /// of ctor0 or ctor1.
                /// </summary>
                protected ByteArrayInputStream(JConstructor ctr, params object[] args) : base(ctr, args) { }
                /// <summary>
                /// Wraps an existing Java reference without creating a new Java object.
                /// </summary>
                public ByteArrayInputStream(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public override void close()
                {
                        close_mid0.CallVoid(this);
                }
                public override void mark(int arg0)
                {
                        mark_mid1.CallVoid(this, arg0);
                }
                public override void reset()
                {
                        reset_mid2.CallVoid(this);
                }
                public override int available()
                {
                        return available_mid3.CallInt(this);
                }
                /// <summary>
                /// Returns how many bytes were copied into arg0 starting at index arg1, or -1 once
                /// the stream is exhausted.
                /// </summary>
                public override int read(byte[] arg0, int arg1, int arg2)
                {
                        return read_mid4.CallInt(this, arg0, arg1, arg2);
                }
                public override int read()
                {
                        return read_mid5.CallInt(this);
                }
                public override long skip(long arg0)
                {
                        return skip_mid6.CallLong(this, arg0);
                }
                public override bool markSupported()
                {
                        return markSupported_mid7.CallBoolean(this);
                }
        }
}
