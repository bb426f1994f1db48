/*
 * Wraps a Java object implementing ClassFileTransformer so C# code can call transform. The handle
 * is resolved on the interface, the five arguments are forwarded in descriptor order, and the
 * returned byte array is converted to a C# byte[] the same way ClassDefinition does.
 */
namespace java.lang.instrument {
    using Caffeine.Jni;
    
    
    public sealed class ClassFileTransformerJNIImpl : Object, ClassFileTransformer {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JMethod transform_mid0;
        
        static ClassFileTransformerJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/instrument/ClassFileTransformer");
            transform_mid0 = clazz.GetMethod("transform", "(Ljava/lang/ClassLoader;Ljava/lang/String;Ljava/lang/Class;Ljava/security/ProtectionDomain;[B)[B");
        }
        
        public ClassFileTransformerJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public byte[] transform(ClassLoader arg0, String arg1, Class arg2, java.security.ProtectionDomain arg3, byte[] arg4) {
            Caffeine.Jni.JMethod mtmp0 = transform_mid0;
            ClassFileTransformerJNIImpl tmp0 = this;
            Caffeine.Jni.JObject imtmp0;
            Caffeine.Jni.JByteArray result0;
            // Slot order must follow the descriptor: ClassLoader, String, Class, ProtectionDomain,
            // then the byte array. The array is typed object[], so a swap would not be caught at
            // compile time.
            object[] args0 = new object[5];
            args0[0] = arg0;
            args0[1] = arg1;
            args0[2] = arg2;
            args0[3] = arg3;
            args0[4] = arg4;
            imtmp0 = mtmp0.CallObject(tmp0, args0);
            result0 = new Caffeine.Jni.JByteArray(imtmp0);
            return ((byte[])(result0.Elements));
        }
    }
}
