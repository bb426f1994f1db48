/*
 * Wraps a Java PropertyChangeListenerProxy so C# code can create one or call it through JNI. The
 * static constructor resolves the Java class once and caches a constructor ID and two method IDs
 * by their JNI signatures. Each instance method then invokes its cached ID on this object and
 * wraps any result.
 */
namespace java.beans {
    using System;
    
    
    public class PropertyChangeListenerProxy : java.util.EventListenerProxy, java.beans.PropertyChangeListener, java.util.EventListener {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// C# runs this before the first instance is built or any static member is read, so ctor0
        /// is already set when a constructor passes it to the base class.
        /// </summary>
        static PropertyChangeListenerProxy() {
            clazz = Caffeine.Jni.JClass.ForName("java/beans/PropertyChangeListenerProxy");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/beans/PropertyChangeListener;)V");
            propertyChange_mid0 = clazz.GetMethod("propertyChange", "(Ljava/beans/PropertyChangeEvent;)V");
            getPropertyName_mid1 = clazz.GetMethod("getPropertyName", "()Ljava/lang/String;");
        }
        
        public PropertyChangeListenerProxy(java.lang.String arg0, java.beans.PropertyChangeListener arg1) : 
                base(ctor0, new object[] {
                        arg0, 
                        arg1}) {
        }
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        protected PropertyChangeListenerProxy(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }

        public PropertyChangeListenerProxy(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual void propertyChange(java.beans.PropertyChangeEvent arg0) {
            propertyChange_mid0.CallVoid(this, new object[] {
                        arg0});
        }
        
        private static readonly Caffeine.Jni.JMethod propertyChange_mid0;
        
        public virtual java.lang.String getPropertyName() {
            // Each call wraps the returned reference in a new java.lang.String, so two calls never
            // yield the same C# instance.
            java.lang.String __return_val = new java.lang.String(getPropertyName_mid1.CallObject(this));
            return __return_val;
        }
        
        private static readonly Caffeine.Jni.JMethod getPropertyName_mid1;
    }
}
