/*
 * Exposes the Java java.util.logging.LogRecord through JNI as a set of paired getters and setters.
 * The static constructor caches one constructor and twenty-four method handles by descriptor, and
 * each C# accessor forwards to its handle on this object. Java references that come back are
 * wrapped in new C# objects: String, Level, Throwable, or ResourceBundleJNIImpl. Long and int
 * results are returned as C# values, and getParameters turns a Java Object array into a C# array.
 */
using Caffeine.Jni;

namespace java.util.logging
{
    public class LogRecord : global::java.lang.Object, global::java.io.Serializable
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getMessage_mid0;
        static readonly JMethod getParameters_mid1;
        static readonly JMethod getLevel_mid2;
        static readonly JMethod getResourceBundle_mid3;
        static readonly JMethod getResourceBundleName_mid4;
        static readonly JMethod setLevel_mid5;
        static readonly JMethod setLoggerName_mid6;
        static readonly JMethod setParameters_mid7;
        static readonly JMethod setResourceBundle_mid8;
        static readonly JMethod setResourceBundleName_mid9;
        static readonly JMethod setSourceClassName_mid10;
        static readonly JMethod setSourceMethodName_mid11;
        static readonly JMethod setThrown_mid12;
        static readonly JMethod getLoggerName_mid13;
        static readonly JMethod getMillis_mid14;
        static readonly JMethod getSequenceNumber_mid15;
        static readonly JMethod getSourceClassName_mid16;
        static readonly JMethod getSourceMethodName_mid17;
        static readonly JMethod getThreadID_mid18;
        static readonly JMethod getThrown_mid19;
        static readonly JMethod setMessage_mid20;
        static readonly JMethod setMillis_mid21;
        static readonly JMethod setSequenceNumber_mid22;
        static readonly JMethod setThreadID_mid23;

        static LogRecord()
        {
            clazz = JClass.ForName("java/util/logging/LogRecord");
            // The only public constructor matches (Ljava/util/logging/Level;Ljava/lang/String;)V,
            // which takes the record's level and then its raw message.
            ctor0 = clazz.GetConstructor("(Ljava/util/logging/Level;Ljava/lang/String;)V");
            getMessage_mid0 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
            // The [ prefix in this descriptor marks a Java array, so getParameters returns an
            // Object[] reference and setParameters takes one.
            getParameters_mid1 = clazz.GetMethod("getParameters", "()[Ljava/lang/Object;");
            getLevel_mid2 = clazz.GetMethod("getLevel", "()Ljava/util/logging/Level;");
            getResourceBundle_mid3 = clazz.GetMethod("getResourceBundle", "()Ljava/util/ResourceBundle;");
            getResourceBundleName_mid4 = clazz.GetMethod("getResourceBundleName", "()Ljava/lang/String;");
            setLevel_mid5 = clazz.GetMethod("setLevel", "(Ljava/util/logging/Level;)V");
            setLoggerName_mid6 = clazz.GetMethod("setLoggerName", "(Ljava/lang/String;)V");
            setParameters_mid7 = clazz.GetMethod("setParameters", "([Ljava/lang/Object;)V");
            setResourceBundle_mid8 = clazz.GetMethod("setResourceBundle", "(Ljava/util/ResourceBundle;)V");
            setResourceBundleName_mid9 = clazz.GetMethod("setResourceBundleName", "(Ljava/lang/String;)V");
            setSourceClassName_mid10 = clazz.GetMethod("setSourceClassName", "(Ljava/lang/String;)V");
            setSourceMethodName_mid11 = clazz.GetMethod("setSourceMethodName", "(Ljava/lang/String;)V");
            setThrown_mid12 = clazz.GetMethod("setThrown", "(Ljava/lang/Throwable;)V");
            getLoggerName_mid13 = clazz.GetMethod("getLoggerName", "()Ljava/lang/String;");
            getMillis_mid14 = clazz.GetMethod("getMillis", "()J");
            getSequenceNumber_mid15 = clazz.GetMethod("getSequenceNumber", "()J");
            getSourceClassName_mid16 = clazz.GetMethod("getSourceClassName", "()Ljava/lang/String;");
            getSourceMethodName_mid17 = clazz.GetMethod("getSourceMethodName", "()Ljava/lang/String;");
            getThreadID_mid18 = clazz.GetMethod("getThreadID", "()I");
            getThrown_mid19 = clazz.GetMethod("getThrown", "()Ljava/lang/Throwable;");
            setMessage_mid20 = clazz.GetMethod("setMessage", "(Ljava/lang/String;)V");
            setMillis_mid21 = clazz.GetMethod("setMillis", "(J)V");
            setSequenceNumber_mid22 = clazz.GetMethod("setSequenceNumber", "(J)V");
            setThreadID_mid23 = clazz.GetMethod("setThreadID", "(I)V");
        }

        public LogRecord(global::java.util.logging.Level arg0, global::java.lang.String arg1)
            : base(ctor0, new object[] { arg0, arg1 })
        {

        }

        /// <summary>
        /// Subclasses pass their own constructor handle and arguments here, so the Java object they
        /// create is of their own class.
        /// </summary>
        protected LogRecord(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        /// <summary>
        /// Wraps an existing Java object reference without creating a new record.
        /// </summary>
        public LogRecord(JObject other) : base(other)
        {
        }

        public static JClass JClass { get { return clazz; } }
        public virtual global::java.lang.String getMessage()
        {
            // Returns the raw message text, before any formatting with the parameters or the
            // resource bundle.
            var __ret = new global::java.lang.String(getMessage_mid0.CallObject(this));
            return __ret;
        }
        public virtual global::java.lang.Object[] getParameters()
        {
            var __ret = getParameters_mid1.CallObject(this);
            // The reference is wrapped in a JObjectArray, and its Elements are read through the
            // JArray type. The cast through object defers the array type check to run time, where
            // it throws InvalidCastException if Elements is not assignable to java.lang.Object[].
            return (global::java.lang.Object[])(object)((JArray)new JObjectArray(__ret)).Elements;
        }
        public virtual global::java.util.logging.Level getLevel()
        {
            var __ret = new global::java.util.logging.Level(getLevel_mid2.CallObject(this));
            return __ret;
        }
        public virtual global::java.util.ResourceBundle getResourceBundle()
        {
            // Java ResourceBundle is an abstract class, and the returned reference is wrapped in
            // ResourceBundleJNIImpl.
            var __ret = new global::java.util.ResourceBundleJNIImpl(getResourceBundle_mid3.CallObject(this));
            return __ret;
        }
        public virtual global::java.lang.String getResourceBundleName()
        {
            var __ret = new global::java.lang.String(getResourceBundleName_mid4.CallObject(this));
            return __ret;
        }
        public virtual void setLevel(global::java.util.logging.Level arg0)
        {
            setLevel_mid5.CallVoid(this, arg0);
        }
        public virtual void setLoggerName(global::java.lang.String arg0)
        {
            setLoggerName_mid6.CallVoid(this, arg0);
        }
        public virtual void setParameters(global::java.lang.Object[] arg0)
        {
            // The array is passed as a single argument so it maps to the one Object[]
            // parameter in the descriptor.
            setParameters_mid7.CallVoid(this, (object)arg0);
        }
        public virtual void setResourceBundle(global::java.util.ResourceBundle arg0)
        {
            setResourceBundle_mid8.CallVoid(this, arg0);
        }
        public virtual void setResourceBundleName(global::java.lang.String arg0)
        {
            setResourceBundleName_mid9.CallVoid(this, arg0);
        }
        public virtual void setSourceClassName(global::java.lang.String arg0)
        {
            setSourceClassName_mid10.CallVoid(this, arg0);
        }
        public virtual void setSourceMethodName(global::java.lang.String arg0)
        {
            setSourceMethodName_mid11.CallVoid(this, arg0);
        }
        public virtual void setThrown(global::java.lang.Throwable arg0)
        {
            setThrown_mid12.CallVoid(this, arg0);
        }
        public virtual global::java.lang.String getLoggerName()
        {
            var __ret = new global::java.lang.String(getLoggerName_mid13.CallObject(this));
            return __ret;
        }
        public virtual long getMillis()
        {
            // Returns the event time as milliseconds since the Unix epoch, the same scale that
            // setMillis accepts.
            long __ret = getMillis_mid14.CallLong(this);
            return __ret;
        }
        public virtual long getSequenceNumber()
        {
            // Java assigns sequence numbers in increasing order as records are constructed, and
            // setSequenceNumber can overwrite that value.
            long __ret = getSequenceNumber_mid15.CallLong(this);
            return __ret;
        }
        public virtual global::java.lang.String getSourceClassName()
        {
            var __ret = new global::java.lang.String(getSourceClassName_mid16.CallObject(this));
            return __ret;
        }
        public virtual global::java.lang.String getSourceMethodName()
        {
            var __ret = new global::java.lang.String(getSourceMethodName_mid17.CallObject(this));
            return __ret;
        }
        public virtual int getThreadID()
        {
            // Returns the Java-side thread ID stored in the record as an int, not a C# managed
            // thread id.
            int __ret = getThreadID_mid18.CallInt(this);
            return __ret;
        }
        public virtual global::java.lang.Throwable getThrown()
        {
            // Returns the throwable stored with setThrown, or the Java null when none was set,
            // wrapped as java.lang.Throwable.
            var __ret = new global::java.lang.Throwable(getThrown_mid19.CallObject(this));
            return __ret;
        }
        public virtual void setMessage(global::java.lang.String arg0)
        {
            setMessage_mid20.CallVoid(this, arg0);
        }
        public virtual void setMillis(long arg0)
        {
            // Overwrites the event time that was recorded when the Java record was constructed.
            setMillis_mid21.CallVoid(this, arg0);
        }
        public virtual void setSequenceNumber(long arg0)
        {
            setSequenceNumber_mid22.CallVoid(this, arg0);
        }
        public virtual void setThreadID(int arg0)
        {
            // Replaces the stored thread ID; nothing ties the new value to the calling thread.
            setThreadID_mid23.CallVoid(this, arg0);
        }
    }
}
