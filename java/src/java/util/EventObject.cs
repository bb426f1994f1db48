/*
 * Gives .NET code a handle on Java's java.util.EventObject through JNI. The static constructor
 * resolves the Java class once and caches a constructor handle and two method handles. Each
 * instance method then forwards to the Java object through one of those handles and wraps the
 * returned reference in a .NET wrapper. Subclasses such as the naming event wrapper call the
 * protected constructor to pass their own Java constructor handle up the chain.
 */
namespace java.util
{
    using global::System;
    
    
    public class EventObject : global::java.lang.Object, global::java.io.Serializable {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JMethod getSource_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod toString_mid1;
        
        /// <summary>
        /// Runs once before the type is first used. The class lookup must come first, because the
        /// other three lookups are made on it.
        /// </summary>
        static EventObject() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/EventObject");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;)V");
            getSource_mid0 = clazz.GetMethod("getSource", "()Ljava/lang/Object;");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        
        public EventObject(global::java.lang.Object arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        protected EventObject(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public EventObject(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public unsafe virtual global::java.lang.Object getSource() {
            global::java.lang.Object a_RetVal;
            a_RetVal = new global::java.lang.Object(getSource_mid0.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        public override unsafe global::java.lang.String toString() {
            global::java.lang.String a_RetVal;
            a_RetVal = new global::java.lang.String(toString_mid1.CallObject(this, new object[0]));
            return a_RetVal;
        }
    }
}
