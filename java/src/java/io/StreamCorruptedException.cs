/*
 * Wraps java.io.StreamCorruptedException, resolving its message-taking and no-argument Java
 * constructors in the static constructor. Each public constructor creates the Java exception
 * through one of them, while the JObject constructor wraps one that already exists.
 */
using System;
using Caffeine.Jni;

namespace java.io {

    public class StreamCorruptedException: ObjectStreamException {
        private static readonly JClass clazz;
        static StreamCorruptedException() {   
            clazz = JClass.ForName("java/io/StreamCorruptedException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("()V");
        }
        public StreamCorruptedException(java.lang.String arg0): base(ctor0, arg0){ }
        public StreamCorruptedException(): base(ctor1){ }
        protected StreamCorruptedException(JConstructor ctr, params object[] args): base(ctr, args){ }
        public StreamCorruptedException(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;


    }
}
