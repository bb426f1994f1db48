/*
 * Exposes a Java CookieStore object to C# by forwarding calls over JNI. The static constructor
 * resolves the interface class and one method ID per operation from JNI descriptors. Each wrapper
 * method then invokes its ID on the Java object held by this instance and passes the arguments
 * through unchanged. List results come back as raw references and are wrapped in new ListJNIImpl
 * objects.
 */
namespace java.net {
    public sealed class CookieStoreJNIImpl : java.lang.Object, CookieStore {
        private static readonly  Caffeine.Jni.JClass clazz;
        static CookieStoreJNIImpl(){
            
            // The class must be resolved first because every GetMethod call below uses it. If any
            // of these lookups throws, the exception escapes the static constructor, and the CLR
            // then reports TypeInitializationException on every later use of the type.
            clazz=Caffeine.Jni.JClass.ForName("java/net/CookieStore");
            
            // A JNI descriptor lists the parameter types in parentheses, then the return type:
            // here a URI and an HttpCookie, returning V (void).
            add_mid0=clazz.GetMethod("add","(Ljava/net/URI;Ljava/net/HttpCookie;)V");
            
            remove_mid1=clazz.GetMethod("remove","(Ljava/net/URI;Ljava/net/HttpCookie;)Z");
            
            get_mid2=clazz.GetMethod("get","(Ljava/net/URI;)Ljava/util/List;");
            
            removeAll_mid3=clazz.GetMethod("removeAll","()Z");
            
            getCookies_mid4=clazz.GetMethod("getCookies","()Ljava/util/List;");
            
            getURIs_mid5=clazz.GetMethod("getURIs","()Ljava/util/List;");
            
        }
        public CookieStoreJNIImpl(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
        private static readonly  Caffeine.Jni.JMethod add_mid0;
        
        public void add(URI arg0,HttpCookie arg1){
            add_mid0.CallVoid((Caffeine.Jni.JObject)this,arg0,arg1);
        }
        private static readonly  Caffeine.Jni.JMethod remove_mid1;
        
        public bool remove(URI arg0,HttpCookie arg1){
            return remove_mid1.CallBoolean((Caffeine.Jni.JObject)this,arg0,arg1);
        }
        private static readonly  Caffeine.Jni.JMethod get_mid2;
        
        public java.util.List get(URI arg0){
            return new java.util.ListJNIImpl(get_mid2.CallObject((Caffeine.Jni.JObject)this,arg0));
        }
        private static readonly  Caffeine.Jni.JMethod removeAll_mid3;
        
        public bool removeAll(){
            return removeAll_mid3.CallBoolean((Caffeine.Jni.JObject)this);
        }
        private static readonly  Caffeine.Jni.JMethod getCookies_mid4;
        
        public java.util.List getCookies(){
            return new java.util.ListJNIImpl(getCookies_mid4.CallObject((Caffeine.Jni.JObject)this));
        }
        private static readonly  Caffeine.Jni.JMethod getURIs_mid5;
        
        public java.util.List getURIs(){
            return new java.util.ListJNIImpl(getURIs_mid5.CallObject((Caffeine.Jni.JObject)this));
        }
}
}
