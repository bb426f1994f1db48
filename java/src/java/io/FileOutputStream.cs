/*
 * Wraps the Java FileOutputStream class so C# code can create Java file streams and write to them
 * through JNI. The static constructor resolves the Java class and each constructor and method id
 * once. Each C# constructor or method then forwards its arguments to the matching id, packed into
 * an object array in descriptor order.
 */
using java.io;

namespace java.io
{
    /// <state>Code generated</state>
    public class FileOutputStream : OutputStream
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JConstructor ctor4;
        private static readonly Caffeine.Jni.JMethod getChannel_mid0;
        private static readonly Caffeine.Jni.JMethod getFD_mid1;
        private static readonly Caffeine.Jni.JMethod write_mid2;
        private static readonly Caffeine.Jni.JMethod write_mid3;
        private static readonly Caffeine.Jni.JMethod write_mid4;
        private static readonly Caffeine.Jni.JMethod close_mid5;

        /// <summary>
        /// Runs once, before the first instance is created or a static member is used. clazz is
        /// assigned first because every later lookup is made on it. Descriptors use the JNI form,
        /// so "(Ljava/io/File;Z)V" takes a File and a boolean and returns void.
        /// </summary>
        static FileOutputStream()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/FileOutputStream");
            ctor0 = clazz.GetConstructor("(Ljava/io/File;Z)V");
            ctor1 = clazz.GetConstructor("(Ljava/io/FileDescriptor;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor4 = clazz.GetConstructor("(Ljava/io/File;)V");
            getChannel_mid0 = clazz.GetMethod("getChannel", "()Ljava/nio/channels/FileChannel;");
            getFD_mid1 = clazz.GetMethod("getFD", "()Ljava/io/FileDescriptor;");
            write_mid2 = clazz.GetMethod("write", "(I)V");
            write_mid3 = clazz.GetMethod("write", "([BII)V");
            write_mid4 = clazz.GetMethod("write", "([B)V");
            close_mid5 = clazz.GetMethod("close", "()V");
        }

        /// <summary>
        /// The bool is boxed into the array and must line up with the Z slot of ctor0's descriptor.
        /// </summary>
        public FileOutputStream(File arg0, bool arg1) : base(ctor0, new object[] { arg0, arg1 })
        {
        }

        public FileOutputStream(FileDescriptor arg0) : base(ctor1, new object[] { arg0 })
        {
        }

        public FileOutputStream(java.lang.String arg0, bool arg1) : base(ctor2, new object[] { arg0, arg1 })
        {
        }

        public FileOutputStream(java.lang.String arg0) : base(ctor3, new object[] { arg0 })
        {
        }

        public FileOutputStream(File arg0) : base(ctor4, new object[] { arg0 })
        {
        }

        /// <summary>
        /// Lets subclasses pass their own constructor id and arguments up the chain.
        /// </summary>
        protected FileOutputStream(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Adopts an existing Java object reference without calling any Java constructor id.
        /// </summary>
        public FileOutputStream(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public static new Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        public FileDescriptor getFD()
        {
            // The returned Java reference is wrapped in a new FileDescriptor on every call, so two
            // calls yield two separate C# wrappers.
            FileDescriptor result = new FileDescriptor(getFD_mid1.CallObject(this, new object[0]));

            return result;
        }

        public override void write(int arg0)
        {
            write_mid2.CallVoid(this, new object[] { arg0 });
        }

        public override void write(byte[] arg0, int arg1, int arg2)
        {
            // The array, offset and count are forwarded unchanged; no range check is made on this
            // side.
            write_mid3.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public override void write(byte[] arg0)
        {
            write_mid4.CallVoid(this, new object[] { arg0 });
        }

        public override void close()
        {
            close_mid5.CallVoid(this, new object[0]);
        }
    }
}
