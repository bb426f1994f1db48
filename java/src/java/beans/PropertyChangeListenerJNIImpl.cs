/*
 * Wraps a Java PropertyChangeListener so C# code can notify it through JNI. The static constructor
 * looks up the interface and the method ID for propertyChange, which takes a PropertyChangeEvent
 * and returns void. Each call forwards the event to the wrapped object.
 */
namespace java.beans { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class PropertyChangeListenerJNIImpl : java.lang.Object, global::java.beans.PropertyChangeListener {
    
        private static readonly JClass clazz;
        static PropertyChangeListenerJNIImpl() {
            clazz = JClass.ForName("java/beans/PropertyChangeListener");
            propertyChange_mid0 = clazz.GetMethod(@"propertyChange", @"(Ljava/beans/PropertyChangeEvent;)V");
        }
        public PropertyChangeListenerJNIImpl(JObject other) : base(other) {}
        private static readonly JMethod propertyChange_mid0;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        public void propertyChange(global::java.beans.PropertyChangeEvent arg0) {
            propertyChange_mid0.CallVoid(this, arg0);
        }
        
    }
}
