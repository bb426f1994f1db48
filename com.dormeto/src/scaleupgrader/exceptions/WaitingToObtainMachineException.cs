/*
 * Wraps the Java exception WaitingToObtainMachineException, a subtype of
 * ObtainMachineAndTaskException, over JNI.
 */
namespace com.dormeto.scaleupgrader.exceptions
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.scaleupgrader.exceptions.WaitingToObtainMachineException'.
    /// </summary>
    public class WaitingToObtainMachineException : ObtainMachineAndTaskException
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/exceptions/WaitingToObtainMachineException");
        /// <summary>
        /// The descriptor "(Ljava/lang/String;)V" is the only Java constructor this class resolves.
        /// So the public way to create a new Java instance takes one Java string, and other
        /// instances come from wrapping existing references.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");

        public WaitingToObtainMachineException(java.lang.String arg0) 
            : base(ctor0, new object[]{arg0})
        {
        }

        protected WaitingToObtainMachineException(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public WaitingToObtainMachineException(JObject other) 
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
