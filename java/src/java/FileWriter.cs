/*
 * Exposes java.io.FileWriter to C#. A static constructor caches the class and five Java
 * constructors, looked up by JNI descriptor. Each public constructor forwards its matching cached
 * constructor and boxed arguments to the OutputStreamWriter base, which builds the Java object.
 */
using Caffeine.Jni;
using java.lang;

namespace java {
    namespace io {    
        public class FileWriter : OutputStreamWriter { 
            private static readonly JClass    clazz;
            private static readonly JConstructor   ctor0;
            private static readonly JConstructor   ctor1;
            private static readonly JConstructor   ctor2;
            private static readonly JConstructor   ctor3;
            private static readonly JConstructor   ctor4;
            static FileWriter() {
                clazz = JClass.ForName("java/io/FileWriter");
                ctor0 = clazz.GetConstructor("(Ljava/io/FileDescriptor;)V");
                // "(Ljava/io/File;Z)V" adds a boolean after the File. In Java's FileWriter, true
                // opens the file in append mode instead of truncating it.
                ctor1 = clazz.GetConstructor("(Ljava/io/File;Z)V");
                ctor2 = clazz.GetConstructor("(Ljava/io/File;)V");
                // The String overloads mirror the File ones: ctor3 takes the append flag and ctor4
                // does not.
                ctor3 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
                ctor4 = clazz.GetConstructor("(Ljava/lang/String;)V");
            }
            public FileWriter(FileDescriptor arg0) : base(ctor0, new object[]{ arg0 }) { }


            public FileWriter(File arg0, bool arg1) : base(ctor1, new object[]{ arg0,arg1 }) { }


            public FileWriter(File arg0) : base(ctor2, new object[]{ arg0 }) { }


            public FileWriter(String arg0, bool arg1) : base(ctor3, new object[]{ arg0,arg1 }) { }


            public FileWriter(String arg0) : base(ctor4, new object[]{ arg0 }) { }

            protected FileWriter(JConstructor ctr, params object[] args) : base(ctr, args) { }

            /// <summary>
            /// Wraps a Java reference that already exists; no cached constructor is used.
            /// </summary>
            public FileWriter(JObject other) : base(other) { }
            public static JClass JClass {
                get { return clazz; }
            }
        } 
    } 
} 
