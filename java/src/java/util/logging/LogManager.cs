/*
 * Exposes the Java LogManager, which holds the named loggers and the logging configuration, to C#.
 * The static constructor resolves the class and its method handles. getLogManager and
 * getLoggingMXBean are static Java calls made with a null target, and their results are wrapped in
 * C# objects; the remaining members forward to the wrapped manager. The only public constructor
 * wraps an existing Java object, so an instance comes from getLogManager or from another Java
 * call.
 */
using System;
using Caffeine.Jni;

namespace java.util.logging
{
    public class LogManager : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod getProperty_mid0;
        private static readonly JMethod checkAccess_mid1;
        private static readonly JMethod getLogger_mid2;
        private static readonly JMethod reset_mid3;
        private static readonly JMethod addLogger_mid4;
        private static readonly JMethod getLoggerNames_mid5;
        private static readonly JMethod getLoggingMXBean_mid6;
        private static readonly JMethod readConfiguration_mid7;
        private static readonly JMethod readConfiguration_mid8;
        private static readonly JMethod getLogManager_mid9;
        private static readonly JMethod addPropertyChangeListener_mid10;
        private static readonly JMethod removePropertyChangeListener_mid11;

        static LogManager()
        {
            clazz = JClass.ForName("java/util/logging/LogManager");
            // Each handle must be fetched with GetMethod or GetStaticMethod to match its Java
            // member. The static ones here are getLoggingMXBean and getLogManager, which are
            // called with a null target.
            getProperty_mid0 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
            checkAccess_mid1 = clazz.GetMethod("checkAccess", "()V");
            getLogger_mid2 = clazz.GetMethod("getLogger", "(Ljava/lang/String;)Ljava/util/logging/Logger;");
            reset_mid3 = clazz.GetMethod("reset", "()V");
            addLogger_mid4 = clazz.GetMethod("addLogger", "(Ljava/util/logging/Logger;)Z");
            getLoggerNames_mid5 = clazz.GetMethod("getLoggerNames", "()Ljava/util/Enumeration;");
            getLoggingMXBean_mid6 = clazz.GetStaticMethod("getLoggingMXBean", "()Ljava/util/logging/LoggingMXBean;");
            readConfiguration_mid7 = clazz.GetMethod("readConfiguration", "()V");
            readConfiguration_mid8 = clazz.GetMethod("readConfiguration", "(Ljava/io/InputStream;)V");
            getLogManager_mid9 = clazz.GetStaticMethod("getLogManager", "()Ljava/util/logging/LogManager;");
            addPropertyChangeListener_mid10 = clazz.GetMethod("addPropertyChangeListener", "(Ljava/beans/PropertyChangeListener;)V");
            removePropertyChangeListener_mid11 = clazz.GetMethod("removePropertyChangeListener", "(Ljava/beans/PropertyChangeListener;)V");

        }
        protected LogManager(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public LogManager(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        public virtual java.lang.String getProperty(java.lang.String arg0)
        {
            // Reads a value from the manager's loaded configuration by property name and wraps the
            // returned reference in a java.lang.String.
            java.lang.String __ret = new java.lang.String(getProperty_mid0.CallObject(this, arg0));
            return __ret;
        }
        public virtual void checkAccess()
        {
            checkAccess_mid1.CallVoid(this);
        }
        public virtual Logger getLogger(java.lang.String arg0)
        {
            // Looks up a logger by name in the manager's registry. The result is wrapped in a new
            // Logger on each call, so two calls can give different C# objects for the same Java
            // logger.
            Logger __ret = new Logger(getLogger_mid2.CallObject(this, arg0));
            return __ret;
        }
        public virtual void reset()
        {
            reset_mid3.CallVoid(this);
        }
        public virtual bool addLogger(Logger arg0)
        {
            // Returns the Java answer as a bool: true if the logger was registered, false if a
            // logger with that name already exists.
            bool __ret = addLogger_mid4.CallBoolean(this, arg0);
            return __ret;
        }
        public virtual Enumeration getLoggerNames()
        {
            // Enumeration is an interface, so the names come back wrapped in EnumerationJNIImpl.
            EnumerationJNIImpl __ret = new EnumerationJNIImpl(getLoggerNames_mid5.CallObject(this));
            return __ret;
        }
        public static LoggingMXBean getLoggingMXBean()
        {
            LoggingMXBeanJNIImpl __ret = new LoggingMXBeanJNIImpl(getLoggingMXBean_mid6.CallObject(null));
            return __ret;
        }
        public virtual void readConfiguration()
        {
            readConfiguration_mid7.CallVoid(this);
        }
        public virtual void readConfiguration(java.io.InputStream arg0)
        {
            // Reads the configuration from the given Java stream instead of the default source.
            readConfiguration_mid8.CallVoid(this, arg0);
        }
        public static LogManager getLogManager()
        {
            LogManager __ret = new LogManager(getLogManager_mid9.CallObject(null));
            return __ret;
        }
        public virtual void addPropertyChangeListener(java.beans.PropertyChangeListener arg0)
        {
            addPropertyChangeListener_mid10.CallVoid(this, arg0);
        }
        public virtual void removePropertyChangeListener(java.beans.PropertyChangeListener arg0)
        {
            removePropertyChangeListener_mid11.CallVoid(this, arg0);
        }
    }
}
