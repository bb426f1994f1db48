/*
 * Calls the two static encode methods of Java's URLEncoder through JNI and wraps each returned
 * string reference in a new java.lang.String.
 */
namespace java.net {
    public class URLEncoder : java.lang.Object {
        private static readonly  Caffeine.Jni.JClass clazz;
        static URLEncoder(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/net/URLEncoder");
            
            // Both overloads share the name encode, so only the descriptor tells them apart: one
            // String parameter here, two below.
            encode_mid0=clazz.GetStaticMethod("encode","(Ljava/lang/String;)Ljava/lang/String;");
            
            encode_mid1=clazz.GetStaticMethod("encode","(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            
        }
        protected URLEncoder(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public URLEncoder(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod encode_mid0;
        
        public static java.lang.String encode(java.lang.String arg0){
            // A null receiver is passed because this method ID came from GetStaticMethod and
            // belongs to no instance.
            return new java.lang.String(encode_mid0.CallObject((Caffeine.Jni.JObject)null,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod encode_mid1;
        
        public static java.lang.String encode(java.lang.String arg0,java.lang.String arg1){
            return new java.lang.String(encode_mid1.CallObject((Caffeine.Jni.JObject)null,arg0,arg1));
        }
}
}
