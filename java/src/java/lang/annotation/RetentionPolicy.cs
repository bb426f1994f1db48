using System;

namespace java.lang.annotation
{
    /// <summary>
    /// Generated class based on java.lang.annotation.RetentionPolicy
    /// </summary>
    public sealed class RetentionPolicy : Enum
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the values_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod values_mid0;
        /// <summary>
        /// Internal reference to the valueOf_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod valueOf_mid1;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static RetentionPolicy()
        {
            
            clazz = Caffeine.Jni.JClass.ForName("java/lang/annotation/RetentionPolicy");
            
            // values and valueOf are the enum's static methods, bound with GetStaticMethod.
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/lang/annotation/RetentionPolicy;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/annotation/RetentionPolicy;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected RetentionPolicy(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public RetentionPolicy(Caffeine.Jni.JObject other)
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
        
        
        public static java.lang.annotation.RetentionPolicy[] values()
        {
            Caffeine.Jni.JObjectArray __return_val = new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null));
            // The elements are cast through object to the enum array type; this relies on the
            // array wrapper yielding elements of that type.
            return ((java.lang.annotation.RetentionPolicy[])(object)((Caffeine.Jni.JArray)__return_val).Elements);
        }
        
        public static java.lang.annotation.RetentionPolicy valueOf(global::java.lang.String arg0)
        {
            // A name with no matching constant fails on the Java side.
            java.lang.annotation.RetentionPolicy __result_ret = new java.lang.annotation.RetentionPolicy(valueOf_mid1.CallObject(null, arg0));
            return __result_ret;
        }
        
    }
}
