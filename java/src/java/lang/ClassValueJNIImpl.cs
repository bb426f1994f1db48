namespace java.lang
{
    /// <summary>
    /// Generated class based on java.lang.ClassValue
    /// </summary>
    public sealed class ClassValueJNIImpl : ClassValue
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static ClassValueJNIImpl()
        {
            
            // Resolves the abstract Java class so wrapped instances reach their own overridden
            // behaviour through the base methods.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/ClassValue");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public ClassValueJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        
    }
}
