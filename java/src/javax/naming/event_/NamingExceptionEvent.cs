/*
 * Wraps Java's javax.naming.event.NamingExceptionEvent for .NET callers. It extends the
 * EventObject wrapper. Its public constructor passes its own Java constructor handle and both
 * arguments up through EventObject's protected constructor, so the base never substitutes the
 * EventObject constructor handle. The three methods forward to cached handles and wrap object
 * results in .NET wrappers.
 */
namespace javax.naming.event_
{
    using global::System;
    
    
    public class NamingExceptionEvent : global::java.util.EventObject {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JConstructor ctor0;
        
        private static readonly global::Caffeine.Jni.JMethod dispatch_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod getException_mid1;
        
        private static readonly global::Caffeine.Jni.JMethod getEventContext_mid2;
        
        static NamingExceptionEvent() {
            // The Java package is javax/naming/event while the C# namespace is event_, because
            // event is a reserved word in C#. The string here must keep the Java spelling.
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/event/NamingExceptionEvent");
            ctor0 = clazz.GetConstructor("(Ljavax/naming/event/EventContext;Ljavax/naming/NamingException;)V");
            dispatch_mid0 = clazz.GetMethod("dispatch", "(Ljavax/naming/event/NamingListener;)V");
            getException_mid1 = clazz.GetMethod("getException", "()Ljavax/naming/NamingException;");
            getEventContext_mid2 = clazz.GetMethod("getEventContext", "()Ljavax/naming/event/EventContext;");
        }
        
        /// <summary>
        /// The argument order, context then exception, must match the constructor descriptor,
        /// because JNI binds arguments by position.
        /// </summary>
        public NamingExceptionEvent(global::javax.naming.event_.EventContext arg0, 
                global::javax.naming.NamingException arg1) : 
                base(ctor0, new object[] {
                        arg0,
                        arg1}) {
        }
        
        protected NamingExceptionEvent(global::Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public NamingExceptionEvent(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public unsafe virtual void dispatch(global::javax.naming.event_.NamingListener arg0) {
            global::Caffeine.Jni.JMethod a_Meth = dispatch_mid0;
            global::javax.naming.event_.NamingExceptionEvent a_This = this;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_Meth.CallVoid(a_This, a_Args);
        }
        
        public unsafe virtual global::javax.naming.NamingException getException() {
            global::javax.naming.NamingException a_RetVal = new global::javax.naming.NamingException(getException_mid1.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// The context comes back as an interface reference, so it is wrapped in
        /// EventContextJNIImpl. getException instead wraps its result in the NamingException class
        /// directly.
        /// </summary>
        public unsafe virtual global::javax.naming.event_.EventContext getEventContext() {
            global::javax.naming.event_.EventContext a_RetVal = new global::javax.naming.event_.EventContextJNIImpl(getEventContext_mid2.CallObject(this, new object[0]));
            return a_RetVal;
        }
    }
}
