/*
 * Binds the Java class java/net/InetAddressContainer and offers only constructors and the resolved
 * class handle, with no methods of its own to call.
 */
namespace java.net {
    internal class InetAddressContainer : java.lang.Object {
        private static readonly  Caffeine.Jni.JClass clazz;
        static InetAddressContainer(){
            
            clazz=Caffeine.Jni.JClass.ForName("java/net/InetAddressContainer");
            
        }
        protected InetAddressContainer(Caffeine.Jni.JConstructor ctr,params object[] args) : base(ctr,args) {}
        public InetAddressContainer(Caffeine.Jni.JObject other) : base(other) {}
        public static Caffeine.Jni.JClass JClass { get { return clazz; } }
}
}
