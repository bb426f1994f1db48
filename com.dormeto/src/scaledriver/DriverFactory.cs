/*
 * Gives C# access to the Java static factory com.dormeto.scaledriver.DriverFactory over JNI.
 * createDriver forwards two strings, a MachineType and a DriverType to Java. It then wraps the
 * returned IScaleDriver reference in IScaleDriverJNIImpl, so callers get a C# interface backed by
 * the Java object. Shutdown forwards to Java's static shutdown with no arguments.
 */
namespace com.dormeto.scaledriver
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.scaledriver.DriverFactory'.
    /// </summary>
    public class DriverFactory : java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaledriver/DriverFactory");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
        private static readonly JMethod createDriver_mid0 = clazz.GetStaticMethod("createDriver", "(Ljava/lang/String;Ljava/lang/String;Lcom/dormeto/scaledriver/MachineType;Lcom/dormeto/scaledriver/DriverType;)Lcom/dormeto/scaledriver/IScaleDriver;");
        private static readonly JMethod shutdown_mid1 = clazz.GetStaticMethod("shutdown", "()V");

        public DriverFactory() 
            : base(ctor0, new object[]{})
        {
        }

        protected DriverFactory(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public DriverFactory(JObject other) 
            : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        public static IScaleDriver createDriver(java.lang.String arg0, java.lang.String port, MachineType arg1, DriverType arg2)
        {
            // The four arguments go in the order the descriptor lists them: two strings, then the
            // MachineType, then the DriverType.
            return new IScaleDriverJNIImpl(createDriver_mid0.CallObject(null, arg0, port, arg1, arg2));
        }

        public static void Shutdown()
        {
            shutdown_mid1.CallVoid(null);
        }
    }
}
