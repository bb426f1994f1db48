/*
 * Implements the C# PrivilegedAction interface by forwarding run to the Java object over JNI,
 * using a handle looked up on the Java PrivilegedAction interface.
 */
namespace java.security
{
    using Caffeine.Jni;

    public sealed class PrivilegedActionJNIImpl : global::java.lang.Object, PrivilegedAction
    {
        static readonly JClass clazz = JClass.ForName("java/security/PrivilegedAction");
        static readonly JMethod run_mid0 = clazz.GetMethod("run", "()Ljava/lang/Object;");

        public PrivilegedActionJNIImpl(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public global::java.lang.Object run()
        {
            // The result is wrapped as a plain java.lang.Object, whatever its Java class.
            global::java.lang.Object jresult = new global::java.lang.Object(run_mid0.CallObject(this));
            return jresult;
        }
    }
}
