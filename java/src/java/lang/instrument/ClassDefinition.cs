/*
 * Wraps the Java ClassDefinition type, which pairs a class with the bytes of its class file. The
 * constructor sends the Class and the byte array in that order to the (Class, byte[]) descriptor.
 * The getters call back into Java and convert the results to a Class wrapper or a C# byte array.
 */
namespace java.lang.instrument {
    using Caffeine.Jni;
    
    
    public sealed class ClassDefinition : Object {
        
        private static Caffeine.Jni.JClass clazz;
        
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JMethod getDefinitionClass_mid0;
        
        private static Caffeine.Jni.JMethod getDefinitionClassFile_mid1;
        
        static ClassDefinition() {
            clazz = Caffeine.Jni.JClass.ForName("java/lang/instrument/ClassDefinition");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Class;[B)V");
            getDefinitionClass_mid0 = clazz.GetMethod("getDefinitionClass", "()Ljava/lang/Class;");
            getDefinitionClassFile_mid1 = clazz.GetMethod("getDefinitionClassFile", "()[B");
        }
        
        public ClassDefinition(Class arg0, byte[] arg1) : 
                base(ctor0, new object[] {
                            arg0,
                            arg1}) {
        }
        
        protected ClassDefinition(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public ClassDefinition(JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public Class getDefinitionClass() {
            Class result0;
            result0 = new Class(getDefinitionClass_mid0.CallObject(this));
            return result0;
        }
        
        /// <summary>
        /// The ()[B result arrives as a generic JObject and is wrapped in JByteArray. Its Elements
        /// are then cast to byte[], a cast that throws InvalidCastException if Elements holds
        /// anything other than a byte array or null.
        /// </summary>
        public byte[] getDefinitionClassFile() {
            Caffeine.Jni.JObject imtmp0;
            Caffeine.Jni.JByteArray result0;
            imtmp0 = getDefinitionClassFile_mid1.CallObject(this);
            result0 = new Caffeine.Jni.JByteArray(imtmp0);
            return ((byte[])(result0.Elements));
        }
    }
}
