namespace java.text {
    using Caffeine.Jni;
    
    
    /// <summary>
    /// Concrete wrapper for any Java collation key object, filling in the abstract comparison and
    /// byte methods.
    /// </summary>
    public sealed class CollationKeyJNIImpl : CollationKey {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.CollationKey
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JMethod compareTo_mid1;
        
        private static readonly JMethod toByteArray_mid2;
        
        /// <summary>
        /// Resolves against java/text/CollationKey, the same class the base uses, for the two
        /// abstract methods.
        /// </summary>
        static CollationKeyJNIImpl() {
            clazz = JClass.ForName("java/text/CollationKey");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/text/CollationKey;)I");
            toByteArray_mid2 = clazz.GetMethod("toByteArray", "()[B");
        }
        
        /// <summary>
        /// Constructs a new <code>CollationKeyJNIImpl</code> that wraps an existing JNI <code>java/text/CollationKey</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/CollationKey</code>
        /// </param>
        public CollationKeyJNIImpl(JObject other) : 
                base(other) {
        }
        
        public override int compareTo(CollationKey arg0) {
            return compareTo_mid1.CallInt(this, arg0);
        }
        
        public override byte[] toByteArray() {
            // The Java byte array is wrapped and its elements returned as a managed array copy.
            JByteArray arr = new JByteArray(toByteArray_mid2.CallObject(this));
            return ((byte[])(arr.Elements));
        }
    }
}
