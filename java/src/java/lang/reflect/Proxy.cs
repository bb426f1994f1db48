using Caffeine.Jni;


namespace java.lang.reflect
{
    // A JNI implementation of java.lang.reflect.Proxy
    public class Proxy : Object
        , java.io.Serializable
    {
        // Construct a protected java.lang.reflect.Proxy instance.
        protected Proxy(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.lang.reflect.Proxy instance to be cast to a J type.
        public Proxy(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/lang/reflect/Proxy");

        /// <summary>
        /// These are static method handles. Each call below passes null as the target, which
        /// selects a static JNI call.
        /// </summary>
        private static readonly JMethod isProxyClass_mid0 = clazz.GetStaticMethod("isProxyClass", "(Ljava/lang/Class;)Z");
        private static readonly JMethod getInvocationHandler_mid1 = clazz.GetStaticMethod("getInvocationHandler", "(Ljava/lang/Object;)Ljava/lang/reflect/InvocationHandler;");
        private static readonly JMethod getProxyClass_mid2 = clazz.GetStaticMethod("getProxyClass", "(Ljava/lang/ClassLoader;[Ljava/lang/Class;)Ljava/lang/Class;");
        private static readonly JMethod newProxyInstance_mid3 = clazz.GetStaticMethod("newProxyInstance", "(Ljava/lang/ClassLoader;[Ljava/lang/Class;Ljava/lang/reflect/InvocationHandler;)Ljava/lang/Object;");

        // Returns the java.lang.reflect.Proxy class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public static boolean java.lang.reflect.Proxy.isProxyClass(java.lang.Class)
        public static bool isProxyClass(Class arg0)
        {
            
            // The null target matches the GetStaticMethod lookup. Passing an instance here would
            // not match that static binding.
            bool retVal = isProxyClass_mid0.CallBoolean(null, arg0);

            return retVal;
        }
        // Link to Java public static java.lang.reflect.InvocationHandler java.lang.reflect.Proxy.getInvocationHandler(java.lang.Object) throws java.lang.IllegalArgumentException
        public static InvocationHandler getInvocationHandler(Object arg0)
        {
            
            // The result is wrapped as InvocationHandlerJNIImpl. A Java IllegalArgumentException
            // for an object that is not a proxy comes back through the JNI call layer.
            InvocationHandler objRetVal = new InvocationHandlerJNIImpl(getInvocationHandler_mid1.CallObject(null, arg0));

            return objRetVal;
        }
        // Link to Java public static java.lang.Class java.lang.reflect.Proxy.getProxyClass(java.lang.ClassLoader,java.lang.Class[]) throws java.lang.IllegalArgumentException
        public static Class getProxyClass(ClassLoader arg0, Class[] arg1)
        {
            
            // The Class array is passed as one argument, which fills the [Ljava/lang/Class; slot
            // in the descriptor.
            Class objRetVal = new Class(getProxyClass_mid2.CallObject(null, arg0, arg1));

            return objRetVal;
        }
        // Link to Java public static java.lang.Object java.lang.reflect.Proxy.newProxyInstance(java.lang.ClassLoader,java.lang.Class[],java.lang.reflect.InvocationHandler) throws java.lang.IllegalArgumentException
        public static Object newProxyInstance(ClassLoader arg0, Class[] arg1, InvocationHandler arg2)
        {
            
            // The new proxy is returned as a plain Object wrapper. Callers must recast it to one
            // of the interfaces they passed.
            Object objRetVal = new Object(newProxyInstance_mid3.CallObject(null, arg0, arg1, arg2));

            return objRetVal;
        }
    }
}
