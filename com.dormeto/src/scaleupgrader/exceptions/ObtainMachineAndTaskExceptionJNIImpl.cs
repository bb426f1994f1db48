/*
 * Gives a concrete C# wrapper for Java ObtainMachineAndTaskException references, binding only the
 * class and wrapping existing objects.
 */
namespace com.dormeto.scaleupgrader.exceptions {
    public sealed class ObtainMachineAndTaskExceptionJNIImpl : ObtainMachineAndTaskException {
        private static readonly Caffeine.Jni.JClass clazz;

        static ObtainMachineAndTaskExceptionJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/scaleupgrader/exceptions/ObtainMachineAndTaskException");
        }
        public ObtainMachineAndTaskExceptionJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
    }
}
