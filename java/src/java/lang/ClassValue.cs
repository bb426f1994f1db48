using System;

namespace java.lang
{
    /// <summary>
    /// Generated class based on java.lang.ClassValue
    /// </summary>
    public abstract class ClassValue : Object
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the remove_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod remove_mid0;
        /// <summary>
        /// Internal reference to the get_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod get_mid1;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static ClassValue()
        {
            
            // Only remove and get are bound; both take a Java Class argument.
            clazz = Caffeine.Jni.JClass.ForName("java/lang/ClassValue");
            
            remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/Class;)V");
            get_mid1 = clazz.GetMethod("get", "(Ljava/lang/Class;)Ljava/lang/Object;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected ClassValue(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public ClassValue(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
        
        public virtual void remove(global::java.lang.Class arg0)
        {
            remove_mid0.CallVoid(this, arg0);
        }
        
        public virtual java.lang.Object get(global::java.lang.Class arg0)
        {
            // The value comes back typed as Object and is wrapped as a plain java.lang.Object, so
            // callers must convert it themselves.
            java.lang.Object __result_ret = new java.lang.Object(get_mid1.CallObject(this, arg0));
            return __result_ret;
        }
        
    }
}
