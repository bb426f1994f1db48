/*
 * Forwards java.util.Observer.update from C# to a Java observer reference, using one method handle
 * resolved once in the static constructor.
 */
namespace java.util {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public sealed class ObserverJNIImpl : java.lang.Object, java.util.Observer {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod update_mid0;
        
        static ObserverJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/Observer");
            // The descriptor takes an Observable and an Object and returns void, matching the two
            // arguments that update passes in order.
            update_mid0 = clazz.GetMethod("update", "(Ljava/util/Observable;Ljava/lang/Object;)V");
        }
        
        public ObserverJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void update(java.util.Observable arg0, java.lang.Object arg1) {
            update_mid0.CallVoid(this, arg0, arg1);
        }
    }
}
