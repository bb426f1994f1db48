/*
 * Wraps the abstract Java exception
 * com.dormeto.scaleupgrader.exceptions.ObtainMachineAndTaskException, an IOException subtype, over
 * JNI. It resolves no Java constructor, so instances come either from a subclass passing its own
 * constructor ID or from wrapping an existing Java reference.
 */
namespace com.dormeto.scaleupgrader.exceptions
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.scaleupgrader.exceptions.ObtainMachineAndTaskException'.
    /// </summary>
    public abstract class ObtainMachineAndTaskException : java.io.IOException
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/exceptions/ObtainMachineAndTaskException");

        protected ObtainMachineAndTaskException(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public ObtainMachineAndTaskException(JObject other) 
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
    }
}
