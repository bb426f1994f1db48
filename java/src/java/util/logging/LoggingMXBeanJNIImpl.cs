/*
 * Implements LoggingMXBean over an existing Java object by resolving handles on the Java interface
 * and forwarding each call through JNI. Only the JObject constructor exists, so every instance
 * wraps a reference obtained elsewhere.
 */
using Caffeine.Jni;

namespace java.util.logging {

    public sealed class LoggingMXBeanJNIImpl : java.lang.Object, LoggingMXBean {
      private static readonly JClass clazz;
      private static readonly JMethod getLoggerNames_mid0;
      private static readonly JMethod getLoggerLevel_mid1;
      private static readonly JMethod getParentLoggerName_mid2;
      private static readonly JMethod setLoggerLevel_mid3;

      static LoggingMXBeanJNIImpl() {
        clazz = JClass.ForName("java/util/logging/LoggingMXBean");
        getLoggerNames_mid0 = clazz.GetMethod("getLoggerNames", "()Ljava/util/List;");
        getLoggerLevel_mid1 = clazz.GetMethod("getLoggerLevel", "(Ljava/lang/String;)Ljava/lang/String;");
        getParentLoggerName_mid2 = clazz.GetMethod("getParentLoggerName", "(Ljava/lang/String;)Ljava/lang/String;");
        setLoggerLevel_mid3 = clazz.GetMethod("setLoggerLevel", "(Ljava/lang/String;Ljava/lang/String;)V");
      }

      public LoggingMXBeanJNIImpl(JObject other)
        : base(other)
      {
      }

      public static JClass JClass {get {return clazz;}}

      /// <summary>
      /// The Java list of logger names comes back wrapped as ListJNIImpl.
      /// </summary>
      public java.util.List getLoggerNames() {
        return new java.util.ListJNIImpl(getLoggerNames_mid0.CallObject(this));
      }

      /// <summary>
      /// Java's LoggingMXBean returns an empty string when the named logger has no level of its
      /// own, and null when no logger has that name.
      /// </summary>
      public java.lang.String getLoggerLevel(java.lang.String arg0) {
        return new java.lang.String(getLoggerLevel_mid1.CallObject(this, arg0));
      }

      public java.lang.String getParentLoggerName(java.lang.String arg0) {
        return new java.lang.String(getParentLoggerName_mid2.CallObject(this, arg0));
      }

      /// <summary>
      /// arg0 is the logger name and arg1 is the name of the level to set.
      /// </summary>
      public void setLoggerLevel(java.lang.String arg0, java.lang.String arg1) {
        setLoggerLevel_mid3.CallVoid(this, arg0, arg1);
      }

    }
}
