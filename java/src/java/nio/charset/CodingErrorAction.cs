/*
 * Wraps a Java CodingErrorAction object and forwards toString to it through a method ID resolved
 * once in the static constructor.
 */
namespace java.nio.charset {
    public class CodingErrorAction : java.lang.Object {
        private static readonly  Caffeine.Jni.JClass clazz;
        static CodingErrorAction(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/nio/charset/CodingErrorAction");
            
            toString_mid0=clazz.GetMethod("toString","()Ljava/lang/String;");
            
        }
        protected CodingErrorAction(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public CodingErrorAction(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod toString_mid0;
        
        public override  java.lang.String toString(){
            // The Java string reference returned by the call is wrapped in a new java.lang.String
            // each time.
            return new java.lang.String(toString_mid0.CallObject((Caffeine.Jni.JObject)this));
        }
}
}
