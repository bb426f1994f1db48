using System;

namespace java.nio.file.attribute
{
    /// <summary>
    /// Generated class based on java.nio.file.attribute.AclEntryPermission
    /// </summary>
    public sealed class AclEntryPermission : java.lang.Enum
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
        static AclEntryPermission()
        {
            
            // values and valueOf are the static enum methods, so both are bound with
            // GetStaticMethod.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/AclEntryPermission");
            
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/nio/file/attribute/AclEntryPermission;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/nio/file/attribute/AclEntryPermission;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected AclEntryPermission(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public AclEntryPermission(Caffeine.Jni.JObject other)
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
        
        
        public static java.nio.file.attribute.AclEntryPermission[] values()
        {
            // values returns a Java object array, which is wrapped before its elements are read.
            Caffeine.Jni.JObjectArray __return_val = new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null));
            // The elements are cast through object to the enum array type; this relies on the
            // array wrapper yielding elements of that type.
            return ((java.nio.file.attribute.AclEntryPermission[])(object)((Caffeine.Jni.JArray)__return_val).Elements);
        }
        
        public static java.nio.file.attribute.AclEntryPermission valueOf(global::java.lang.String arg0)
        {
            // The constant name is passed to Java; a name with no matching constant fails on the
            // Java side.
            var __return_val = valueOf_mid1.CallObject(null, arg0);
            // The returned reference is wrapped directly in this enum class.
            java.nio.file.attribute.AclEntryPermission __result_ret = new java.nio.file.attribute.AclEntryPermission(__return_val);
            return __result_ret;
        }
        
    }
}
