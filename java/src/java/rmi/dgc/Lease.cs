/*
 * Wraps java.rmi.dgc.Lease, which pairs a VMID with a long value, and can either create a new Java
 * Lease or wrap an existing one. Its getters call the Java methods over JNI. getVMID wraps the
 * returned handle in a new VMID.
 */
using System;
using Caffeine.Jni;

namespace java.rmi.dgc {
    
    
    public sealed class Lease : java.lang.Object, java.io.Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        
        private static readonly Caffeine.Jni.JMethod getValue_mid0;
        
        private static readonly Caffeine.Jni.JMethod getVMID_mid1;

        static Lease() {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/dgc/Lease");
            // Only the (VMID, long) Java constructor is resolved, and the public constructor below
            // relies on it.
            ctor0 = clazz.GetConstructor("(Ljava/rmi/dgc/VMID;J)V");
            getValue_mid0 = clazz.GetMethod("getValue", "()J");
            getVMID_mid1 = clazz.GetMethod("getVMID", "()Ljava/rmi/dgc/VMID;");
        }
        
        /// <summary>
        /// Boxes the VMID and the long into an argument array in the same order as the constructor
        /// descriptor; swapping them would no longer match (Ljava/rmi/dgc/VMID;J)V.
        /// </summary>
        public Lease(java.rmi.dgc.VMID arg0, long arg1) : 
                base(ctor0, new object[] {
                        arg0,
                        arg1}) {
        }
        
        protected Lease(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public Lease(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public long getValue() {
            long tmp0_return = getValue_mid0.CallLong(this);
            return tmp0_return;
        }
        
        public java.rmi.dgc.VMID getVMID() {
            java.rmi.dgc.VMID tmp0_return = new java.rmi.dgc.VMID(getVMID_mid1.CallObject(this));
            return tmp0_return;
        }
    }
}
