/*
 * Mirrors the abstract Java logging Handler. The static constructor resolves the class and a
 * method handle for each Java method by name and JNI descriptor. Each virtual C# member forwards
 * to the wrapped Java object through its handle and wraps any returned reference in a C# type.
 * close, flush and publish are left abstract here, so a concrete subclass such as StreamHandler
 * supplies them with its own handles. Subclasses create their Java object through the protected
 * constructor by passing their own constructor handle.
 */
using System;
using Caffeine.Jni;

namespace java.util.logging
{
    public abstract class Handler : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod close_mid0;
        private static readonly JMethod flush_mid1;
        private static readonly JMethod getEncoding_mid2;
        private static readonly JMethod getErrorManager_mid3;
        private static readonly JMethod getFormatter_mid4;
        private static readonly JMethod setErrorManager_mid5;
        private static readonly JMethod setFormatter_mid6;
        private static readonly JMethod isLoggable_mid7;
        private static readonly JMethod getFilter_mid8;
        private static readonly JMethod getLevel_mid9;
        private static readonly JMethod publish_mid10;
        private static readonly JMethod setFilter_mid11;
        private static readonly JMethod setLevel_mid12;
        private static readonly JMethod setEncoding_mid13;

        static Handler()
        {
            clazz = JClass.ForName("java/util/logging/Handler");
            close_mid0 = clazz.GetMethod("close", "()V");
            flush_mid1 = clazz.GetMethod("flush", "()V");
            getEncoding_mid2 = clazz.GetMethod("getEncoding", "()Ljava/lang/String;");
            getErrorManager_mid3 = clazz.GetMethod("getErrorManager", "()Ljava/util/logging/ErrorManager;");
            getFormatter_mid4 = clazz.GetMethod("getFormatter", "()Ljava/util/logging/Formatter;");
            setErrorManager_mid5 = clazz.GetMethod("setErrorManager", "(Ljava/util/logging/ErrorManager;)V");
            setFormatter_mid6 = clazz.GetMethod("setFormatter", "(Ljava/util/logging/Formatter;)V");
            isLoggable_mid7 = clazz.GetMethod("isLoggable", "(Ljava/util/logging/LogRecord;)Z");
            getFilter_mid8 = clazz.GetMethod("getFilter", "()Ljava/util/logging/Filter;");
            getLevel_mid9 = clazz.GetMethod("getLevel", "()Ljava/util/logging/Level;");
            publish_mid10 = clazz.GetMethod("publish", "(Ljava/util/logging/LogRecord;)V");
            setFilter_mid11 = clazz.GetMethod("setFilter", "(Ljava/util/logging/Filter;)V");
            setLevel_mid12 = clazz.GetMethod("setLevel", "(Ljava/util/logging/Level;)V");
            setEncoding_mid13 = clazz.GetMethod("setEncoding", "(Ljava/lang/String;)V");

        }
        /// <summary>
        /// Used by subclasses: the handle they pass decides which Java class is instantiated, so
        /// StreamHandler gets a Java StreamHandler rather than an abstract Handler.
        /// </summary>
        protected Handler(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps a Java handler that already exists, for example one returned from a Java call.
        /// </summary>
        public Handler(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        /// <summary>
        /// Abstract because the Java methods are abstract; a subclass must forward each one to its
        /// own Java implementation.
        /// </summary>
        public abstract void close();
        public abstract void flush();
        public abstract void publish(LogRecord arg0);
        public virtual java.lang.String getEncoding()
        {
            java.lang.String __ret = new java.lang.String(getEncoding_mid2.CallObject(this));
            return __ret;
        }
        public virtual ErrorManager getErrorManager()
        {
            ErrorManager __ret = new ErrorManager(getErrorManager_mid3.CallObject(this));
            return __ret;
        }
        public virtual Formatter getFormatter()
        {
            // Formatter is an interface, so the returned reference is wrapped in FormatterJNIImpl,
            // which implements it.
            FormatterJNIImpl __ret = new FormatterJNIImpl(getFormatter_mid4.CallObject(this));
            return __ret;
        }
        public virtual void setErrorManager(ErrorManager arg0)
        {
            setErrorManager_mid5.CallVoid(this, arg0);
        }
        public virtual void setFormatter(Formatter arg0)
        {
            setFormatter_mid6.CallVoid(this, arg0);
        }
        public virtual bool isLoggable(LogRecord arg0)
        {
            // The Java method checks the record against this handler's level and filter, and the
            // answer comes back as a C# bool.
            bool __ret = isLoggable_mid7.CallBoolean(this, arg0);
            return __ret;
        }
        public virtual Filter getFilter()
        {
            // As with getFormatter, the interface result is wrapped in FilterJNIImpl, which
            // forwards isLoggable to the Java filter.
            FilterJNIImpl __ret = new FilterJNIImpl(getFilter_mid8.CallObject(this));
            return __ret;
        }
        public virtual Level getLevel()
        {
            Level __ret = new Level(getLevel_mid9.CallObject(this));
            return __ret;
        }
        public virtual void setFilter(Filter arg0)
        {
            setFilter_mid11.CallVoid(this, arg0);
        }
        public virtual void setLevel(Level arg0)
        {
            setLevel_mid12.CallVoid(this, arg0);
        }
        public virtual void setEncoding(java.lang.String arg0)
        {
            setEncoding_mid13.CallVoid(this, arg0);
        }
    }
}
