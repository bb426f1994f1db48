namespace java.lang
{
    /// <summary>
    /// Generated class based on java.lang.CharacterData01
    /// </summary>
    internal class CharacterData01 : CharacterData
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static CharacterData01()
        {
            // The class is internal and binds no methods; it only resolves the Java class.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/CharacterData01");
        }
        /// <summary>
        /// For internal use only
        /// </summary>
        protected CharacterData01(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public CharacterData01(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
    }
}
