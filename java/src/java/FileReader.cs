/*
 * Exposes java.io.FileReader to C#. A static constructor caches the class and its String, File and
 * FileDescriptor constructors by JNI descriptor. Each public constructor passes the matching
 * cached constructor and its argument array up the InputStreamReader chain.
 */
using Caffeine.Jni;
using java.lang;

namespace java {
    namespace io {    
        public class FileReader : InputStreamReader { 
            private static readonly JClass    clazz;
            private static readonly JConstructor   ctor0;
            private static readonly JConstructor   ctor1;
            private static readonly JConstructor   ctor2;
            static FileReader() {
                clazz = JClass.ForName("java/io/FileReader");
                ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
                ctor1 = clazz.GetConstructor("(Ljava/io/File;)V");
                ctor2 = clazz.GetConstructor("(Ljava/io/FileDescriptor;)V");
            }
            public FileReader(String arg0) : base(ctor0, new object[]{ arg0 }) { }


            public FileReader(File arg0) : base(ctor1, new object[]{ arg0 }) { }


            public FileReader(FileDescriptor arg0) : base(ctor2, new object[]{ arg0 }) { }

            /// <summary>
            /// Lets subclasses pass their own cached constructor and arguments up the same chain.
            /// </summary>
            protected FileReader(JConstructor ctr, params object[] args) : base(ctr, args) { }

            /// <summary>
            /// Used where a Java reference already exists; no cached constructor is involved.
            /// </summary>
            public FileReader(JObject other) : base(other) { }
            public static JClass JClass {
                get { return clazz; }
            }
        } 
    } 
} 
