/*
 * Exposes the Java java.util.logging.FileHandler through JNI, built on the StreamHandler wrapper.
 * The static constructor caches the five constructor handles plus close and publish. Each C#
 * constructor passes its matching handle and boxed arguments to the base class, so a Java
 * FileHandler is created.
 */
using Caffeine.Jni;

namespace java.util.logging
{
    public class FileHandler : global::java.util.logging.StreamHandler
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;
        static readonly JConstructor ctor4;
        static readonly JMethod close_mid0;
        static readonly JMethod publish_mid1;

        static FileHandler()
        {
            clazz = JClass.ForName("java/util/logging/FileHandler");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;II)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("()V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;IIZ)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
            close_mid0 = clazz.GetMethod("close", "()V");
            publish_mid1 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
        }

        public FileHandler(global::java.lang.String arg0, int arg1, int arg2)
            : base(ctor0, new object[] { arg0, (object)arg1, (object)arg2 })
        {

        }

        public FileHandler(global::java.lang.String arg0)
            : base(ctor1, new object[] { arg0 })
        {

        }

        /// <summary>
        /// The no-argument Java constructor takes its settings from the LogManager configuration.
        /// </summary>
        public FileHandler()
            : base(ctor2, new object[] { })
        {

        }

        /// <summary>
        /// Arguments follow the (Ljava/lang/String;IIZ)V descriptor: the file name pattern, the
        /// byte limit per file, the number of files to rotate through, and whether to append to
        /// existing files.
        /// </summary>
        public FileHandler(global::java.lang.String arg0, int arg1, int arg2, bool arg3)
            : base(ctor3, new object[] { arg0, (object)arg1, (object)arg2, (object)arg3 })
        {

        }

        public FileHandler(global::java.lang.String arg0, bool arg1)
            : base(ctor4, new object[] { arg0, (object)arg1 })
        {

        }

        protected FileHandler(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        public FileHandler(JObject other) : base(other)
        {
        }

        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// close is forwarded to the Java handler, which flushes and closes the files it writes to.
        /// </summary>
        public override void close()
        {
            close_mid0.CallVoid(this);
        }
        public override void publish(global::java.util.logging.LogRecord arg0)
        {
            publish_mid1.CallVoid(this, arg0);
        }
    }
}
