/*
 * Wraps a Java object implementing SocketOptions: option ids are static readonly ints, and
 * getOption and setOption forward to the interface's two methods. The static constructor assigns
 * the ids first and then resolves the interface and its method handles. Callers pass an id to
 * choose the option, and option values travel as java.lang.Object wrappers in both directions.
 */
namespace java.net {
    using System;
    using Caffeine.Jni;
    
    
    public sealed class SocketOptionsJNIImpl : java.lang.Object, SocketOptions {
        
        private static Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// These are static readonly rather than const, so callers read the numbers from this class
        /// at run time instead of having them copied in at compile time.
        /// </summary>
        public static readonly int TCP_NODELAY;
        
        public static readonly int SO_BINDADDR;
        
        public static readonly int SO_REUSEADDR;
        
        public static readonly int SO_BROADCAST;
        
        public static readonly int IP_MULTICAST_IF;
        
        public static readonly int IP_MULTICAST_IF2;
        
        public static readonly int IP_MULTICAST_LOOP;
        
        public static readonly int IP_TOS;
        
        public static readonly int SO_LINGER;
        
        public static readonly int SO_TIMEOUT;
        
        public static readonly int SO_SNDBUF;
        
        public static readonly int SO_RCVBUF;
        
        public static readonly int SO_KEEPALIVE;
        
        public static readonly int SO_OOBINLINE;
        
        private static Caffeine.Jni.JMethod getOption_mid0;
        
        private static Caffeine.Jni.JMethod setOption_mid1;
        
        static SocketOptionsJNIImpl() {
            TCP_NODELAY = 1;
            SO_BINDADDR = 15;
            SO_REUSEADDR = 4;
            SO_BROADCAST = 32;
            IP_MULTICAST_IF = 16;
            IP_MULTICAST_IF2 = 31;
            IP_MULTICAST_LOOP = 18;
            IP_TOS = 3;
            SO_LINGER = 128;
            // These are the values sent as the int option id; for example, getOption(SO_TIMEOUT)
            // passes 4102 to the Java getOption.
            SO_TIMEOUT = 4102;
            SO_SNDBUF = 4097;
            SO_RCVBUF = 4098;
            SO_KEEPALIVE = 8;
            SO_OOBINLINE = 4099;
            clazz = Caffeine.Jni.JClass.ForName("java/net/SocketOptions");
            getOption_mid0 = clazz.GetMethod("getOption", "(I)Ljava/lang/Object;");
            setOption_mid1 = clazz.GetMethod("setOption", "(ILjava/lang/Object;)V");
        }
        
        public SocketOptionsJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public java.lang.Object getOption(int arg0) {
            Caffeine.Jni.JMethod mtmp0 = getOption_mid0;
            SocketOptionsJNIImpl tmp0 = this;
            java.lang.Object result0;
            object[] args0 = new object[1];
            args0[0] = arg0;
            // The result is always wrapped as a plain java.lang.Object, whatever the option, so
            // the C# type does not reflect which option was read.
            result0 = new java.lang.Object(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        public void setOption(int arg0, java.lang.Object arg1) {
            Caffeine.Jni.JMethod mtmp0 = setOption_mid1;
            SocketOptionsJNIImpl tmp0 = this;
            object[] args0 = new object[2];
            args0[0] = arg0;
            args0[1] = arg1;
            mtmp0.CallVoid(tmp0, args0);
        }
    }
}
