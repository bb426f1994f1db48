/*
 * Implements the ECField interface for C# by wrapping a Java object that already implements it.
 * getFieldSize forwards to the Java method resolved once on the interface class and returns its
 * int unchanged. EllipticCurve.getField returns instances of this class.
 */
using Caffeine.Jni;

namespace java.security.spec {

    
    public sealed class ECFieldJNIImpl : java.lang.Object, ECField {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JMethod getFieldSize_mid0;
        
        
        static ECFieldJNIImpl() {
            clazz = JClass.ForName("java/security/spec/ECField");
            getFieldSize_mid0 = clazz.GetMethod("getFieldSize", "()I");
        }
        
        public ECFieldJNIImpl(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public int getFieldSize() {
            return getFieldSize_mid0.CallInt(this);
        }
    }
}
