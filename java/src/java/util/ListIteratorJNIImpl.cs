/*
 * Presents a Java ListIterator reference, handed in from the Java side, as a C#
 * java.util.ListIterator by forwarding each interface call through JNI. The static constructor
 * resolves the interface class and one method handle per operation, once, before any instance is
 * used. Each wrapper method then calls the matching handle on the wrapped reference. Boolean and
 * int results come back as C# primitives, and element results are wrapped in a new base
 * java.lang.Object.
 */
namespace java.util {
    
    using stab = java.lang.Object;
    
    using System;
    using Caffeine.Jni;
    
    
    public sealed class ListIteratorJNIImpl : java.lang.Object, java.util.ListIterator {
        
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JMethod add_mid0;
        
        private static readonly Caffeine.Jni.JMethod remove_mid1;
        
        private static readonly Caffeine.Jni.JMethod hasNext_mid2;
        
        private static readonly Caffeine.Jni.JMethod next_mid3;
        
        private static readonly Caffeine.Jni.JMethod set_mid4;
        
        private static readonly Caffeine.Jni.JMethod hasPrevious_mid5;
        
        private static readonly Caffeine.Jni.JMethod nextIndex_mid6;
        
        private static readonly Caffeine.Jni.JMethod previous_mid7;
        
        private static readonly Caffeine.Jni.JMethod previousIndex_mid8;
        
        static ListIteratorJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/util/ListIterator");
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)V");
            remove_mid1 = clazz.GetMethod("remove", "()V");
            hasNext_mid2 = clazz.GetMethod("hasNext", "()Z");
            next_mid3 = clazz.GetMethod("next", "()Ljava/lang/Object;");
            set_mid4 = clazz.GetMethod("set", "(Ljava/lang/Object;)V");
            hasPrevious_mid5 = clazz.GetMethod("hasPrevious", "()Z");
            nextIndex_mid6 = clazz.GetMethod("nextIndex", "()I");
            previous_mid7 = clazz.GetMethod("previous", "()Ljava/lang/Object;");
            previousIndex_mid8 = clazz.GetMethod("previousIndex", "()I");
        }
        
        /// <summary>
        /// Adopts an existing Java reference without creating a Java object; the forwarded calls
        /// assume that reference implements java/util/ListIterator.
        /// </summary>
        public ListIteratorJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        public void add(java.lang.Object arg0) {
            add_mid0.CallVoid(this, arg0);
        }
        
        public void remove() {
            remove_mid1.CallVoid(this);
        }
        
        public bool hasNext() {
            bool res = hasNext_mid2.CallBoolean(this);
            return res;
        }
        
        /// <summary>
        /// The element is wrapped as a plain java.lang.Object whatever its Java runtime class, so
        /// C# type checks against more specific wrapper types will not match it.
        /// </summary>
        public java.lang.Object next() {
            java.lang.Object res = new java.lang.Object(next_mid3.CallObject(this));
            return res;
        }
        
        public void set(java.lang.Object arg0) {
            set_mid4.CallVoid(this, arg0);
        }
        
        public bool hasPrevious() {
            bool res = hasPrevious_mid5.CallBoolean(this);
            return res;
        }
        
        public int nextIndex() {
            int res = nextIndex_mid6.CallInt(this);
            return res;
        }
        
        public java.lang.Object previous() {
            java.lang.Object res = new java.lang.Object(previous_mid7.CallObject(this));
            return res;
        }
        
        public int previousIndex() {
            int res = previousIndex_mid8.CallInt(this);
            return res;
        }
    }
}
