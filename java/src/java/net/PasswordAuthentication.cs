/*
 * Wraps a Java PasswordAuthentication object. One constructor creates a new Java instance from a
 * user name and a char array, and the others adopt an existing reference. The two getters read the
 * name and password back through JNI method calls.
 */
namespace java.net {
    public sealed class PasswordAuthentication : java.lang.Object {
        private static readonly  Caffeine.Jni.JClass clazz;
        static PasswordAuthentication(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/net/PasswordAuthentication");
            
            // The descriptor (Ljava/lang/String;[C)V selects the Java constructor taking a String
            // and a char[], the same two values the public constructor below passes.
            ctor0=clazz.GetConstructor("(Ljava/lang/String;[C)V");
            
            getPassword_mid0=clazz.GetMethod("getPassword","()[C");
            
            getUserName_mid1=clazz.GetMethod("getUserName","()Ljava/lang/String;");
            
        }
        private static readonly  Caffeine.Jni.JConstructor ctor0;
        public PasswordAuthentication(java.lang.String arg0,char[] arg1) : base(ctor0,arg0,arg1) {}
        protected PasswordAuthentication(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public PasswordAuthentication(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod getPassword_mid0;
        
        public char[] getPassword(){
            // The returned Java char array reference is wrapped in a JCharArray, and its Elements
            // value is cast to char[] through object.
            return (char[])(object)((Caffeine.Jni.JArray)new Caffeine.Jni.JCharArray(getPassword_mid0.CallObject((Caffeine.Jni.JObject)this))).Elements;
        }
        private static readonly  Caffeine.Jni.JMethod getUserName_mid1;
        
        public java.lang.String getUserName(){
            return new java.lang.String(getUserName_mid1.CallObject((Caffeine.Jni.JObject)this));
        }
}
}
