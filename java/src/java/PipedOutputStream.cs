/*
 * Exposes java.io.PipedOutputStream to C#. The static constructor caches the class, two
 * constructors and five methods by JNI descriptor, and each override forwards its arguments
 * through the matching cached method on this reference.
 */
using Caffeine.Jni;

namespace java {
    namespace io {    
        public class PipedOutputStream : OutputStream { 
            private static readonly JClass    clazz;
            private static readonly JConstructor   ctor0;
            private static readonly JConstructor   ctor1;
            private static readonly JMethod   connect_mid0;
            private static readonly JMethod   write_mid1;
            private static readonly JMethod   write_mid2;
            private static readonly JMethod   close_mid3;
            private static readonly JMethod   flush_mid4;
            static PipedOutputStream() {
                clazz = JClass.ForName("java/io/PipedOutputStream");
                ctor0 = clazz.GetConstructor("(Ljava/io/PipedInputStream;)V");
                ctor1 = clazz.GetConstructor("()V");
                connect_mid0 = clazz.GetMethod("connect", "(Ljava/io/PipedInputStream;)V");
                write_mid1 = clazz.GetMethod("write", "(I)V");
                write_mid2 = clazz.GetMethod("write", "([BII)V");
                close_mid3 = clazz.GetMethod("close", "()V");
                flush_mid4 = clazz.GetMethod("flush", "()V");
            }
            /// <summary>
            /// Creates a stream that is already connected to the given PipedInputStream. Java
            /// rejects a second connect with an IOException.
            /// </summary>
            public PipedOutputStream(PipedInputStream arg0) : base(ctor0, new object[]{ arg0 }) { }


            /// <summary>
            /// Creates an unconnected stream. In Java, writes fail until connect links it to a
            /// PipedInputStream.
            /// </summary>
            public PipedOutputStream() : base(ctor1, new object[]{  }) { }

            protected PipedOutputStream(JConstructor ctr, params object[] args) : base(ctr, args) { }

            public PipedOutputStream(JObject other) : base(other) { }
            public static JClass JClass {
                get { return clazz; }
            }
            public virtual void connect(PipedInputStream arg0) {
                connect_mid0.CallVoid(this, new object[]{ arg0 });
            }
            public override void write(int arg0) {
                // Java writes only the low eight bits of the int, so 0x141 arrives as 0x41.
                write_mid1.CallVoid(this, new object[]{ arg0 });
            }
            public override void write(byte[] arg0, int arg1, int arg2) {
                // arg1 is the offset into arg0 and arg2 is the number of bytes, matching the
                // "([BII)V" descriptor.
                write_mid2.CallVoid(this, new object[]{ arg0, arg1, arg2 });
            }
            public override void close() {
                close_mid3.CallVoid(this, new object[]{  });
            }
            public override void flush() {
                flush_mid4.CallVoid(this, new object[]{  });
            }
        } 
    } 
} 
