/*
 * Wraps java.rmi.server.LogStream, a PrintStream that writes log output, for C# over JNI. The
 * static constructor sets the three level constants and resolves nine method handles on the Java
 * class. Static members such as log, parseLevel and the default-stream pair call their handles
 * with a null target. Instance members call theirs on the wrapped Java object, and any object
 * result is wrapped in a new C# proxy.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.server
{
    public class LogStream : java.io.PrintStream
    {
        protected LogStream (JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        public LogStream (JObject other)
            : base(other)
        {
            
        }
        
        private static readonly JClass clazz;
        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// The log levels are fixed numbers set in the static constructor rather than values read
        /// from the JVM: SILENT 0, BRIEF 10, VERBOSE 20.
        /// </summary>
        public static readonly int SILENT;
        public static readonly int BRIEF;
        public static readonly int VERBOSE;

        

        private static readonly JMethod log_mid0, getOutputStream_mid1, parseLevel_mid2, setOutputStream_mid3, getDefaultStream_mid4, setDefaultStream_mid5, toString_mid6, write_mid7, write_mid8;

        /// <summary>
        /// Static, so the handle gets a null target. The new modifier hides any inherited member of
        /// the same name. The Java result is wrapped in a fresh LogStream proxy.
        /// </summary>
        public static new LogStream log (java.lang.String arg0)
        {
            var ret = new LogStream (log_mid0.CallObject(null, arg0));
            return ret;
        }
        /// <summary>
        /// Wraps the result in OutputStreamJNIImpl rather than in the OutputStream type itself.
        /// </summary>
        public new virtual java.io.OutputStream getOutputStream ()
        {
            var ret = new java.io.OutputStreamJNIImpl (getOutputStream_mid1.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Returns the Java method's int result directly, with no wrapping step; it can be compared
        /// with SILENT, BRIEF and VERBOSE.
        /// </summary>
        public static int parseLevel (java.lang.String arg0)
        {
            var ret = parseLevel_mid2.CallInt(null, arg0);
            return ret;
        }
        /// <summary>
        /// Redirects this log's output on the Java side by passing the stream reference through to
        /// the Java method.
        /// </summary>
        public new virtual void setOutputStream (java.io.OutputStream arg0)
        {
            setOutputStream_mid3.CallVoid(this, arg0);
        }
        /// <summary>
        /// Wraps the returned stream as a plain java.io.PrintStream proxy, not as a LogStream.
        /// </summary>
        public static java.io.PrintStream getDefaultStream ()
        {
            var ret = new java.io.PrintStream (getDefaultStream_mid4.CallObject(null));
            return ret;
        }
        /// <summary>
        /// Changes the default stream on the Java side for the whole JVM, not just for this proxy.
        /// </summary>
        public static void setDefaultStream (java.io.PrintStream arg0)
        {
            setDefaultStream_mid5.CallVoid(null, arg0);
        }
        public override java.lang.String toString ()
        {
            var ret = new java.lang.String (toString_mid6.CallObject(this));
            return ret;
        }
        /// <summary>
        /// Forwards the buffer, start offset and byte count unchanged to the Java write method.
        /// </summary>
        public override void write (byte[] arg0, int arg1, int arg2)
        {
            write_mid7.CallVoid(this, arg0, arg1, arg2);
        }
        /// <summary>
        /// Overrides the PrintStream write so single-byte writes reach the LogStream
        /// implementation.
        /// </summary>
        public override void write (int arg0)
        {
            write_mid8.CallVoid(this, arg0);
        }

        /// <summary>
        /// The constants are assigned before the class lookup, so their values never depend on
        /// whether the lookup succeeds.
        /// </summary>
        static LogStream()
        {
            SILENT = 0;
            BRIEF = 10;
            VERBOSE = 20;
            clazz = JClass.ForName("java/rmi/server/LogStream");
            log_mid0 = clazz.GetStaticMethod("log", "(Ljava/lang/String;)Ljava/rmi/server/LogStream;");
            getOutputStream_mid1 = clazz.GetMethod("getOutputStream", "()Ljava/io/OutputStream;");
            parseLevel_mid2 = clazz.GetStaticMethod("parseLevel", "(Ljava/lang/String;)I");
            setOutputStream_mid3 = clazz.GetMethod("setOutputStream", "(Ljava/io/OutputStream;)V");
            getDefaultStream_mid4 = clazz.GetStaticMethod("getDefaultStream", "()Ljava/io/PrintStream;");
            setDefaultStream_mid5 = clazz.GetStaticMethod("setDefaultStream", "(Ljava/io/PrintStream;)V");
            toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            write_mid7 = clazz.GetMethod("write", "([BII)V");
            write_mid8 = clazz.GetMethod("write", "(I)V");
        }

        
    }
}
