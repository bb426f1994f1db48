/*
 * Wraps any Java object that implements java/security/acl/Permission. equals and toString are
 * resolved once from the interface and forwarded to the wrapped object, and the returned string is
 * wrapped in a new C# String.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.security.acl
{    
    public sealed class PermissionJNIImpl : java.lang.Object, Permission
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod equals_mid0;
        private static readonly JMethod toString_mid1;
        
        static PermissionJNIImpl()
        {   
            // Looks up the interface rather than a concrete class. The method ids still dispatch
            // to the implementation of the wrapped object.
            clazz = JClass.ForName("java/security/acl/Permission");
            
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public PermissionJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Declared without override, so this equals hides the base member. A call through a
        /// java.lang.Object reference reaches the base version, not this one.
        /// </summary>
        public bool equals(java.lang.Object arg0){
            bool __ret = equals_mid0.CallBoolean(this, new object[] {
                arg0});
            return __ret;
        }
        
        /// <summary>
        /// Like equals, this hides the base toString, so only calls made through this type or the
        /// Permission interface reach Java here.
        /// </summary>
        public java.lang.String toString(){
            global::java.lang.String __ret = new global::java.lang.String(toString_mid1.CallObject(this, new object[] {}));
            return __ret;
        }
    }
}
