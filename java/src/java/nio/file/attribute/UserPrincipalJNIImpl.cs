/*
 * Wraps a Java object implementing UserPrincipal. It resolves equals, toString, hashCode and
 * getName by descriptor against the interface and invokes each on the held object. Boolean and int
 * results come back as C# primitives, while string results are wrapped in new java.lang.String
 * objects.
 */
namespace java.nio.file.attribute {
    public sealed class UserPrincipalJNIImpl : java.lang.Object, UserPrincipal, java.security.Principal {
        private static readonly  Caffeine.Jni.JClass clazz;
        static UserPrincipalJNIImpl(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/nio/file/attribute/UserPrincipal");
            
            // The descriptor (Ljava/lang/Object;)Z takes any Java object and returns a boolean, so
            // equals accepts any java.lang.Object wrapper and the comparison itself happens in
            // Java.
            equals_mid0=clazz.GetMethod("equals","(Ljava/lang/Object;)Z");
            
            toString_mid1=clazz.GetMethod("toString","()Ljava/lang/String;");
            
            hashCode_mid2=clazz.GetMethod("hashCode","()I");
            
            getName_mid3=clazz.GetMethod("getName","()Ljava/lang/String;");
            
        }
        public UserPrincipalJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod equals_mid0;
        
        public bool equals(java.lang.Object arg0){
            return equals_mid0.CallBoolean((Caffeine.Jni.JObject)this,arg0);
        }
        private static readonly  Caffeine.Jni.JMethod toString_mid1;
        
        public java.lang.String toString(){
            return new java.lang.String(toString_mid1.CallObject((Caffeine.Jni.JObject)this));
        }
        private static readonly  Caffeine.Jni.JMethod hashCode_mid2;
        
        public int hashCode(){
            return hashCode_mid2.CallInt((Caffeine.Jni.JObject)this);
        }
        private static readonly  Caffeine.Jni.JMethod getName_mid3;
        
        public java.lang.String getName(){
            return new java.lang.String(getName_mid3.CallObject((Caffeine.Jni.JObject)this));
        }
}
}
