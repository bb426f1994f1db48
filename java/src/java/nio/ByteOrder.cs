/*
 * Wraps Java's ByteOrder, exposing the static nativeOrder lookup and toString through method IDs
 * resolved once in the static constructor.
 */
namespace java.nio {
    public sealed class ByteOrder : java.lang.Object {
        private static readonly  Caffeine.Jni.JClass clazz;
        static ByteOrder(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/nio/ByteOrder");
            
            nativeOrder_mid0=clazz.GetStaticMethod("nativeOrder","()Ljava/nio/ByteOrder;");
            
            toString_mid1=clazz.GetMethod("toString","()Ljava/lang/String;");
            
        }
        protected ByteOrder(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public ByteOrder(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod nativeOrder_mid0;
        
        public static ByteOrder nativeOrder(){
            // Each call builds a new C# ByteOrder around the returned reference, so repeated calls
            // yield separate wrapper objects.
            return new ByteOrder(nativeOrder_mid0.CallObject((Caffeine.Jni.JObject)null));
        }
        private static readonly  Caffeine.Jni.JMethod toString_mid1;
        
        public override  java.lang.String toString(){
            // toString is resolved with GetMethod, so it runs on the Java object this wrapper
            // holds, and its result is wrapped as a java.lang.String.
            return new java.lang.String(toString_mid1.CallObject((Caffeine.Jni.JObject)this));
        }
}
}
