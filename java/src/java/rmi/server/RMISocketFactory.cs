/*
 * Wraps the Java class java/rmi/server/RMISocketFactory. The abstract base resolves the class, its
 * constructor and its seven methods once. It exposes the five static Java methods as static C#
 * methods that call Java with no receiver, and it leaves createSocket and createServerSocket
 * abstract. Factories and failure handlers returned from Java are wrapped in concrete JNIImpl
 * types. RMISocketFactoryJNIImpl forwards the two abstract methods back to the wrapped Java
 * factory, so a factory obtained from getSocketFactory can create sockets.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.rmi.server
{    
    public abstract class RMISocketFactory : java.lang.Object, RMIClientSocketFactory, RMIServerSocketFactory
    {
        private static readonly JClass clazz;
                
        private static readonly JConstructor ctor0;
        private static readonly JMethod createSocket_mid0;
        private static readonly JMethod setSocketFactory_mid1;
        private static readonly JMethod createServerSocket_mid2;
        private static readonly JMethod getSocketFactory_mid3;
        private static readonly JMethod getDefaultSocketFactory_mid4;
        private static readonly JMethod getFailureHandler_mid5;
        private static readonly JMethod setFailureHandler_mid6;
        
        static RMISocketFactory()
        {   
            clazz = JClass.ForName("java/rmi/server/RMISocketFactory");
            
            ctor0 = clazz.GetConstructor("()V");
            createSocket_mid0 = clazz.GetMethod("createSocket", "(Ljava/lang/String;I)Ljava/net/Socket;");
            // Five of these methods are static in Java, so they are resolved with GetStaticMethod
            // and later called with a null target. createSocket and createServerSocket are
            // instance methods.
            setSocketFactory_mid1 = clazz.GetStaticMethod("setSocketFactory", "(Ljava/rmi/server/RMISocketFactory;)V");
            createServerSocket_mid2 = clazz.GetMethod("createServerSocket", "(I)Ljava/net/ServerSocket;");
            getSocketFactory_mid3 = clazz.GetStaticMethod("getSocketFactory", "()Ljava/rmi/server/RMISocketFactory;");
            getDefaultSocketFactory_mid4 = clazz.GetStaticMethod("getDefaultSocketFactory", "()Ljava/rmi/server/RMISocketFactory;");
            getFailureHandler_mid5 = clazz.GetStaticMethod("getFailureHandler", "()Ljava/rmi/server/RMIFailureHandler;");
            setFailureHandler_mid6 = clazz.GetStaticMethod("setFailureHandler", "(Ljava/rmi/server/RMIFailureHandler;)V");
        }

        public RMISocketFactory() : base (ctor0, new object[] {})
        {   
        }
        protected RMISocketFactory(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public RMISocketFactory(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Left abstract here. RMISocketFactoryJNIImpl supplies a version that forwards to a Java
        /// factory.
        /// </summary>
        public abstract java.net.Socket createSocket(java.lang.String arg0, int arg1);
        
        /// <summary>
        /// Calls the static Java setSocketFactory with a null target and the new factory as its
        /// only argument.
        /// </summary>
        public static void setSocketFactory(RMISocketFactory arg0){
            setSocketFactory_mid1.CallVoid((JObject) null, new object[] { arg0});
        }
        
        public abstract java.net.ServerSocket createServerSocket(int arg0);
        
        /// <summary>
        /// RMISocketFactory is abstract in C#, so the Java factory is wrapped in the concrete
        /// RMISocketFactoryJNIImpl, whose socket methods forward back to Java. Each call creates a
        /// new wrapper.
        /// </summary>
        public static RMISocketFactory getSocketFactory(){
            global::java.rmi.server.RMISocketFactory __ret = new global::java.rmi.server.RMISocketFactoryJNIImpl(getSocketFactory_mid3.CallObject((JObject) null, new object[] {
                }));
            return __ret;
        }
        
        /// <summary>
        /// Same wrapping as getSocketFactory, but for the default factory that the Java static
        /// method returns.
        /// </summary>
        public static RMISocketFactory getDefaultSocketFactory(){
            global::java.rmi.server.RMISocketFactory __ret = new global::java.rmi.server.RMISocketFactoryJNIImpl(getDefaultSocketFactory_mid4.CallObject((JObject) null, new object[] {}));
            return __ret;
        }
        
        /// <summary>
        /// The returned handler is wrapped in RMIFailureHandlerJNIImpl, the concrete wrapper for
        /// the RMIFailureHandler type.
        /// </summary>
        public static RMIFailureHandler getFailureHandler(){
            global::java.rmi.server.RMIFailureHandler __ret = new global::java.rmi.server.RMIFailureHandlerJNIImpl(getFailureHandler_mid5.CallObject((JObject) null, new object[] {}));
            return __ret;
        }
        
        /// <summary>
        /// Calls the static Java setFailureHandler with a null target and the handler as its only
        /// argument.
        /// </summary>
        public static void setFailureHandler(RMIFailureHandler arg0){
            setFailureHandler_mid6.CallVoid((JObject) null, new object[] { arg0});
        }
    }
    
    /// <summary>
    /// Concrete wrapper for a Java RMISocketFactory reference. It implements the two abstract
    /// methods by calling them on the wrapped Java object.
    /// </summary>
    public sealed class RMISocketFactoryJNIImpl : RMISocketFactory
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod createSocket_mid0;
        private static readonly JMethod createServerSocket_mid2;
        
        static RMISocketFactoryJNIImpl()
        {   
            // Resolves the same Java class as the base, giving this type its own instance method
            // ids for the two forwarded methods.
            clazz = JClass.ForName("java/rmi/server/RMISocketFactory");
            
            createSocket_mid0 = clazz.GetMethod("createSocket", "(Ljava/lang/String;I)Ljava/net/Socket;");
            createServerSocket_mid2 = clazz.GetMethod("createServerSocket", "(I)Ljava/net/ServerSocket;");
        }

        public RMISocketFactoryJNIImpl(JObject other) : base(other)
        {            
        }
        
        
        /// <summary>
        /// Passes the host string and the int port to Java createSocket and wraps the returned
        /// socket in a new java.net.Socket.
        /// </summary>
        public override java.net.Socket createSocket(java.lang.String arg0, int arg1){
            global::java.net.Socket __ret = new global::java.net.Socket(createSocket_mid0.CallObject(this, new object[] {
                arg0, arg1}));
            return __ret;
        }
        
        /// <summary>
        /// Passes the int port to Java createServerSocket and wraps the returned server socket in a
        /// new java.net.ServerSocket.
        /// </summary>
        public override java.net.ServerSocket createServerSocket(int arg0){
            global::java.net.ServerSocket __ret = new global::java.net.ServerSocket(createServerSocket_mid2.CallObject(this, new object[] { arg0}));
            return __ret;
        }
    }
}
