/*
 * Exposes the static API of java.sql.DriverManager to C#. The static constructor resolves the
 * class and fourteen static method IDs once. Every public method forwards its arguments by calling
 * its ID with a null target, since none of them acts on an instance. Returned connections, drivers
 * and enumerations are wrapped in JNIImpl classes, and log writers and streams in the PrintWriter
 * and PrintStream classes. Driver registration, logging and login timeout are static state of the
 * Java class, so the setters here change what later calls see.
 */
using Caffeine.Jni;
using java.sql;
using java.lang;
using java.util;
using java.io;

namespace java.sql {
    public class DriverManager : Object {
        static readonly JClass clazz;

        static readonly JMethod println_mid0;
        static readonly JMethod deregisterDriver_mid1;
        static readonly JMethod getConnection_mid2;
        static readonly JMethod getConnection_mid3;
        static readonly JMethod getConnection_mid4;
        static readonly JMethod getDriver_mid5;
        static readonly JMethod getDrivers_mid6;
        static readonly JMethod getLogWriter_mid7;
        static readonly JMethod getLogStream_mid8;
        static readonly JMethod getLoginTimeout_mid9;
        static readonly JMethod registerDriver_mid10;
        static readonly JMethod setLogStream_mid11;
        static readonly JMethod setLogWriter_mid12;
        static readonly JMethod setLoginTimeout_mid13;

        static DriverManager() {
            clazz = JClass.ForName("java/sql/DriverManager");

            // Every lookup uses GetStaticMethod because each DriverManager member bound here is
            // static in Java.
            println_mid0 = clazz.GetStaticMethod("println", "(Ljava/lang/String;)V");
            deregisterDriver_mid1 = clazz.GetStaticMethod("deregisterDriver", "(Ljava/sql/Driver;)V");
            // The three getConnection overloads differ only by descriptor: a URL alone, a URL with
            // a Properties object, and a URL with user and password strings.
            getConnection_mid2 = clazz.GetStaticMethod("getConnection", "(Ljava/lang/String;)Ljava/sql/Connection;");
            getConnection_mid3 = clazz.GetStaticMethod("getConnection", "(Ljava/lang/String;Ljava/util/Properties;)Ljava/sql/Connection;");
            getConnection_mid4 = clazz.GetStaticMethod("getConnection", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/sql/Connection;");
            getDriver_mid5 = clazz.GetStaticMethod("getDriver", "(Ljava/lang/String;)Ljava/sql/Driver;");
            getDrivers_mid6 = clazz.GetStaticMethod("getDrivers", "()Ljava/util/Enumeration;");
            getLogWriter_mid7 = clazz.GetStaticMethod("getLogWriter", "()Ljava/io/PrintWriter;");
            getLogStream_mid8 = clazz.GetStaticMethod("getLogStream", "()Ljava/io/PrintStream;");
            getLoginTimeout_mid9 = clazz.GetStaticMethod("getLoginTimeout", "()I");
            registerDriver_mid10 = clazz.GetStaticMethod("registerDriver", "(Ljava/sql/Driver;)V");
            setLogStream_mid11 = clazz.GetStaticMethod("setLogStream", "(Ljava/io/PrintStream;)V");
            setLogWriter_mid12 = clazz.GetStaticMethod("setLogWriter", "(Ljava/io/PrintWriter;)V");
            setLoginTimeout_mid13 = clazz.GetStaticMethod("setLoginTimeout", "(I)V");
        }

        /// <summary>
        /// There are only protected and JObject constructors and no public one that selects a Java
        /// constructor, so C# code reaches DriverManager through its static methods.
        /// </summary>
        protected DriverManager(JConstructor ctr, params object[] args)
            : base(ctr, args) {
        }

        public DriverManager(JObject other)
            : base(other) {
        }

        public static JClass JClass { get { return clazz; } }

        public static void println(String/*!*/ arg0) {
            println_mid0.CallVoid(null, arg0);
        }

        public static void deregisterDriver(Driver arg0) {
            deregisterDriver_mid1.CallVoid(null, arg0);
        }

        /// <summary>
        /// The returned reference is wrapped as ConnectionJNIImpl and handed back as the Connection
        /// type.
        /// </summary>
        public static Connection getConnection(String/*!*/ arg0) {
            return new ConnectionJNIImpl(getConnection_mid2.CallObject(null, arg0));
        }

        public static Connection getConnection(String/*!*/ arg0, Properties/*!*/ arg1) {
            return new ConnectionJNIImpl(getConnection_mid3.CallObject(null, arg0, arg1));
        }

        public static Connection getConnection(String/*!*/ arg0, String/*!*/ arg1, String/*!*/ arg2) {
            return new ConnectionJNIImpl(getConnection_mid4.CallObject(null, arg0, arg1, arg2));
        }

        public static Driver getDriver(String/*!*/ arg0) {
            return new DriverJNIImpl(getDriver_mid5.CallObject(null, arg0));
        }

        public static Enumeration getDrivers() {
            return new EnumerationJNIImpl(getDrivers_mid6.CallObject(null));
        }

        public static PrintWriter getLogWriter() {
            return new PrintWriter(getLogWriter_mid7.CallObject(null));
        }

        public static PrintStream getLogStream() {
            return new PrintStream(getLogStream_mid8.CallObject(null));
        }

        /// <summary>
        /// CallInt returns the Java int directly, so no wrapper object is created for the timeout
        /// value.
        /// </summary>
        public static int getLoginTimeout() {
            return getLoginTimeout_mid9.CallInt(null);
        }

        public static void registerDriver(Driver arg0) {
            registerDriver_mid10.CallVoid(null, arg0);
        }

        public static void setLogStream(PrintStream arg0) {
            setLogStream_mid11.CallVoid(null, arg0);
        }

        public static void setLogWriter(PrintWriter arg0) {
            setLogWriter_mid12.CallVoid(null, arg0);
        }

        /// <summary>
        /// The C# int passes straight through as the single Java int argument named by the (I)V
        /// descriptor.
        /// </summary>
        public static void setLoginTimeout(int arg0) {
            setLoginTimeout_mid13.CallVoid(null, arg0);
        }
        
    }
}
