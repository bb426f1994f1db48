/*
 * Exposes the Java java.util.logging.MemoryHandler through JNI, on top of the Handler wrapper. The
 * static constructor caches two constructor handles and seven method handles, and the C# methods
 * forward to them on this object. On the Java side, publish stores records in a fixed-size buffer.
 * Calling push, or publishing a record at or above the push level, sends the buffered records on
 * to the target handler.
 */
using Caffeine.Jni;

namespace java.util.logging
{
    public class MemoryHandler : Handler
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JMethod push_mid0;
        static readonly JMethod getPushLevel_mid1;
        static readonly JMethod setPushLevel_mid2;
        static readonly JMethod close_mid3;
        static readonly JMethod flush_mid4;
        static readonly JMethod isLoggable_mid5;
        static readonly JMethod publish_mid6;

        static MemoryHandler()
        {
            clazz = JClass.ForName("java/util/logging/MemoryHandler");
            ctor0 = clazz.GetConstructor("(Ljava/util/logging/Handler;ILjava/util/logging/Level;)V");
            ctor1 = clazz.GetConstructor("()V");
            push_mid0 = clazz.GetMethod("push", "()V");
            getPushLevel_mid1 = clazz.GetMethod("getPushLevel", "()Ljava/util/logging/Level;");
            setPushLevel_mid2 = clazz.GetMethod("setPushLevel", "(Ljava/util/logging/Level;)V");
            close_mid3 = clazz.GetMethod("close", "()V");
            flush_mid4 = clazz.GetMethod("flush", "()V");
            isLoggable_mid5 = clazz.GetMethod("isLoggable", "(Ljava/util/logging/LogRecord;)Z");
            publish_mid6 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
        }

        /// <summary>
        /// Arguments follow the descriptor order: the target handler that receives pushed records,
        /// the buffer size in records, and then the push level.
        /// </summary>
        public MemoryHandler(Handler arg0, int arg1, Level arg2)
            : base(ctor0, new object[] { arg0, (object)arg1, arg2 })
        {

        }

        /// <summary>
        /// With no arguments, the Java handler reads its target, size and push level from the
        /// LogManager configuration.
        /// </summary>
        public MemoryHandler()
            : base(ctor1, new object[] { })
        {

        }

        protected MemoryHandler(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        public MemoryHandler(JObject other) : base(other)
        {
        }

        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// push empties the buffer into the target handler. flush only forwards a flush to the
        /// target and does not push the buffered records.
        /// </summary>
        public virtual void push()
        {
            push_mid0.CallVoid(this);
        }
        public virtual global::java.util.logging.Level getPushLevel()
        {
            var __ret = new global::java.util.logging.Level(getPushLevel_mid1.CallObject(this));
            return __ret;
        }
        public virtual void setPushLevel(global::java.util.logging.Level arg0)
        {
            setPushLevel_mid2.CallVoid(this, arg0);
        }
        public override void close()
        {
            close_mid3.CallVoid(this);
        }
        public override void flush()
        {
            flush_mid4.CallVoid(this);
        }
        public override bool isLoggable(global::java.util.logging.LogRecord arg0)
        {
            // Answers whether publish would store the record in the buffer, checked against the
            // handler's level and filter, not whether the record would trigger a push.
            bool __ret = isLoggable_mid5.CallBoolean(this, arg0);
            return __ret;
        }
        public override void publish(global::java.util.logging.LogRecord arg0)
        {
            publish_mid6.CallVoid(this, arg0);
        }
    }
}
