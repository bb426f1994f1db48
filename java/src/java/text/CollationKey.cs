/*
 * Base wrapper for a Java java.text.CollationKey. The static constructor resolves the method
 * handles once. compareTo(Object) and getSourceString call into Java directly.
 * compareTo(CollationKey) and toByteArray are abstract here, and CollationKeyJNIImpl in this
 * namespace supplies them with the same kind of JNI calls.
 */
namespace java.text {
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// java.text.CollationKey.
    /// </summary>
    public abstract class CollationKey : java.lang.Object, java.lang.Comparable {
        
        /// <summary>
        /// Gets the J class for :
        /// 	java.text.CollationKey
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JMethod compareTo_mid0;
        
        private static readonly JMethod compareTo_mid1;
        
        private static readonly JMethod toByteArray_mid2;
        
        private static readonly JMethod getSourceString_mid3;
        
        static CollationKey() {
            clazz = JClass.ForName("java/text/CollationKey");
            compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/text/CollationKey;)I");
            toByteArray_mid2 = clazz.GetMethod("toByteArray", "()[B");
            getSourceString_mid3 = clazz.GetMethod("getSourceString", "()Ljava/lang/String;");
        }
        
        protected CollationKey(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Constructs a new <code>CollationKey</code> that wraps an existing JNI <code>java/text/CollationKey</code> object.
        /// </summary>
        /// <param name="other">
        /// A <code>JObject</code> whose JNI type is assignable to <code>java/text/CollationKey</code>
        /// </param>
        public CollationKey(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public abstract int compareTo(CollationKey arg0);
        
        public virtual int compareTo(java.lang.Object arg0) {
            // Sends the argument to the Java compareTo(Object) overload and returns its int:
            // negative, zero or positive.
            return compareTo_mid0.CallInt(this, arg0);
        }
        
        public abstract byte[] toByteArray();
        
        public virtual java.lang.String getSourceString() {
            // Each call wraps the returned Java reference in a new java.lang.String, so two calls
            // give two separate C# wrappers.
            java.lang.String __ret = new java.lang.String(getSourceString_mid3.CallObject(this));
            return __ret;
        }
    }
}
