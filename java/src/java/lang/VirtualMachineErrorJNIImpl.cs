namespace java.lang
{
    /// <summary>
    /// Implements java/lang/VirtualMachineError class
    /// </summary>
    public sealed class VirtualMachineErrorJNIImpl : VirtualMachineError
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static VirtualMachineErrorJNIImpl()
        {
            // Wraps references whose static type is the abstract VirtualMachineError, for any
            // concrete error underneath.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/VirtualMachineError");
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public VirtualMachineErrorJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
    }
}
