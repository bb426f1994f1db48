/*
 * Wraps three Java types from java.rmi.server: the Skeleton and RMIFailureHandler interfaces and
 * the RemoteObject class. Each resolves its Java class by name in a static constructor. The two
 * interface wrappers also cache method handles and forward each call through them, while
 * RemoteObjectJNIImpl only wraps an existing reference. None of the three creates a Java object
 * from .NET.
 */
namespace java.rmi.server
{
    using global::System;
    using global::Caffeine.Jni;

    public sealed class SkeletonJNIImpl : global::java.lang.Object, global::java.rmi.server.Skeleton
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod dispatch_mid0;
        private static readonly Caffeine.Jni.JMethod getOperations_mid1;
        
        static SkeletonJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/Skeleton");
            // In the descriptor, IJ means an int followed by a long, matching dispatch's last two
            // parameters, and V marks no return value.
            dispatch_mid0 = clazz.GetMethod("dispatch", "(Ljava/rmi/Remote;Ljava/rmi/server/RemoteCall;IJ)V");
            getOperations_mid1 = clazz.GetMethod("getOperations", "()[Ljava/rmi/server/Operation;");
        }
        
        public SkeletonJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public void dispatch(global::java.rmi.Remote arg0, global::java.rmi.server.RemoteCall arg1, int arg2, long arg3)
        {
            dispatch_mid0.CallVoid(this, arg0, arg1, arg2, arg3);
        }
        
        public global::java.rmi.server.Operation[] getOperations()
        {
            // The Operation array is converted like the other array results: it is wrapped in
            // JObjectArray and then cast through System.Array, which fails at run time unless
            // Elements holds an Operation array.
            return (global::java.rmi.server.Operation[])(System.Array)new Caffeine.Jni.JObjectArray(getOperations_mid1.CallObject(this)).Elements;
        }
    }
}

namespace java.rmi.server
{
    using global::System;
    using global::Caffeine.Jni;

    public sealed class RMIFailureHandlerJNIImpl : global::java.lang.Object, global::java.rmi.server.RMIFailureHandler
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod failure_mid0;
        
        static RMIFailureHandlerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RMIFailureHandler");
            failure_mid0 = clazz.GetMethod("failure", "(Ljava/lang/Exception;)Z");
        }
        
        public RMIFailureHandlerJNIImpl(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// The Java boolean is returned directly. In the Java API, true asks the RMI runtime to
        /// retry creating its server socket.
        /// </summary>
        public bool failure(global::java.lang.Exception arg0)
        {
            return failure_mid0.CallBoolean(this, arg0);
        }
    }
}

namespace java.rmi.server
{
    using global::System;
    using global::Caffeine.Jni;

    /// <summary>
    /// Concrete wrapper over RemoteObject, which is abstract in Java. It adds only the constructor
    /// that wraps an existing reference.
    /// </summary>
    public sealed class RemoteObjectJNIImpl : global::java.rmi.server.RemoteObject
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        static RemoteObjectJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RemoteObject");
        }
        
        public RemoteObjectJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
    }
}
