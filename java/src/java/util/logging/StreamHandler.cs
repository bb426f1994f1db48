/*
 * Wraps the Java StreamHandler, the concrete Handler that writes formatted records to an output
 * stream. It resolves its own class and handles, so its overrides of close, flush, publish,
 * isLoggable and setEncoding call StreamHandler's Java methods, while the other Handler members
 * keep using Handler's handles. Its two public constructors create the Java object either with an
 * output stream and a formatter or with no arguments, by passing the matching handle to Handler's
 * protected constructor.
 */
using System;
using Caffeine.Jni;

namespace java.util.logging
{
    public class StreamHandler : Handler
    {
        private static readonly JClass clazz;
        private static readonly JMethod close_mid0;
        private static readonly JMethod flush_mid1;
        private static readonly JMethod isLoggable_mid2;
        private static readonly JMethod publish_mid3;
        private static readonly JMethod setEncoding_mid4;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;

        static StreamHandler()
        {
            clazz = JClass.ForName("java/util/logging/StreamHandler");
            close_mid0 = clazz.GetMethod("close", "()V");
            flush_mid1 = clazz.GetMethod("flush", "()V");
            isLoggable_mid2 = clazz.GetMethod("isLoggable", "(Ljava/util/logging/LogRecord;)Z");
            publish_mid3 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
            setEncoding_mid4 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");
            ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Ljava/util/logging/Formatter;)V");
            ctor1 = clazz.GetConstructor("()V");

        }
        public StreamHandler(java.io.OutputStream arg0, Formatter arg1) : base(ctor0, arg0, arg1)
        {
        }
        public StreamHandler() : base(ctor1)
        {
        }
        protected StreamHandler(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public StreamHandler(JObject other) : base(other) { }
        /// <summary>
        /// The new modifier hides Handler.JClass, so StreamHandler.JClass yields this class rather
        /// than the base class.
        /// </summary>
        public static new JClass JClass { get { return clazz; } }

        public override void close()
        {
            close_mid0.CallVoid(this);
        }
        public override void flush()
        {
            flush_mid1.CallVoid(this);
        }
        public override bool isLoggable(LogRecord arg0)
        {
            bool __ret = isLoggable_mid2.CallBoolean(this, arg0);
            return __ret;
        }
        /// <summary>
        /// Supplies the body that Handler leaves abstract by handing the record to the Java publish
        /// method.
        /// </summary>
        public override void publish(LogRecord arg0)
        {
            publish_mid3.CallVoid(this, arg0);
        }
        public override void setEncoding(java.lang.String arg0)
        {
            setEncoding_mid4.CallVoid(this, arg0);
        }
    }
}
