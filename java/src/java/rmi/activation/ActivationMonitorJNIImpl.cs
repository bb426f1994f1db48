/*
 * Lets C# code notify a Java java.rmi.activation.ActivationMonitor about activation events through
 * JNI. The static constructor resolves the interface and three method IDs. Each public method
 * forwards its arguments unchanged, in descriptor order, to the wrapped Java object and returns
 * nothing.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.activation {
    
    
    public sealed class ActivationMonitorJNIImpl : java.lang.Object, ActivationMonitor, Remote {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod activeObject_mid0;
        
        private static readonly Caffeine.Jni.JMethod inactiveObject_mid1;
        
        private static readonly Caffeine.Jni.JMethod inactiveGroup_mid2;

        static ActivationMonitorJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/activation/ActivationMonitor");
            activeObject_mid0 = clazz.GetMethod("activeObject", "(Ljava/rmi/activation/ActivationID;Ljava/rmi/MarshalledObject;)V");
            inactiveObject_mid1 = clazz.GetMethod("inactiveObject", "(Ljava/rmi/activation/ActivationID;)V");
            // The descriptor ends in J)V, so the long second argument of inactiveGroup is passed
            // as a Java long and no value comes back.
            inactiveGroup_mid2 = clazz.GetMethod("inactiveGroup", "(Ljava/rmi/activation/ActivationGroupID;J)V");
        }
        
        public ActivationMonitorJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The ActivationID and the MarshalledObject are passed in that order, matching the
        /// descriptor resolved for activeObject.
        /// </summary>
        public void activeObject(java.rmi.activation.ActivationID arg0, java.rmi.MarshalledObject arg1) {
            activeObject_mid0.CallVoid(this, arg0, arg1);
        }
        
        public void inactiveObject(java.rmi.activation.ActivationID arg0) {
            inactiveObject_mid1.CallVoid(this, arg0);
        }
        
        public void inactiveGroup(java.rmi.activation.ActivationGroupID arg0, long arg1) {
            inactiveGroup_mid2.CallVoid(this, arg0, arg1);
        }
    }
}
