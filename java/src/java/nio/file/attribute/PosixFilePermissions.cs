using System;

namespace java.nio.file.attribute
{
    /// <summary>
    /// Generated class based on java.nio.file.attribute.PosixFilePermissions
    /// </summary>
    public sealed class PosixFilePermissions : java.lang.Object
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the toString_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod toString_mid0;
        /// <summary>
        /// Internal reference to the fromString_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod fromString_mid1;
        /// <summary>
        /// Internal reference to the asFileAttribute_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod asFileAttribute_mid2;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static PosixFilePermissions()
        {
            
            // All members here are static, so only static method lookups follow.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/PosixFilePermissions");
            
            // The Java method is named toString but is static and takes a Set, so it is bound with
            // GetStaticMethod.
            toString_mid0 = clazz.GetStaticMethod("toString", "(Ljava/util/Set;)Ljava/lang/String;");
            fromString_mid1 = clazz.GetStaticMethod("fromString", "(Ljava/lang/String;)Ljava/util/Set;");
            asFileAttribute_mid2 = clazz.GetStaticMethod("asFileAttribute", "(Ljava/util/Set;)Ljava/nio/file/attribute/FileAttribute;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected PosixFilePermissions(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public PosixFilePermissions(Caffeine.Jni.JObject other)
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
        
        
        public static java.lang.String toString(global::java.util.Set arg0)
        {
            // The permission set is passed through unchanged and the Java string is wrapped as
            // java.lang.String.
            java.lang.String __result_ret = new java.lang.String(toString_mid0.CallObject(null, arg0));
            return __result_ret;
        }
        
        public static java.util.Set fromString(global::java.lang.String arg0)
        {
            // The parsed result is wrapped as SetJNIImpl; its contents remain Java objects.
            java.util.Set __result_ret = new java.util.SetJNIImpl(fromString_mid1.CallObject(null, arg0));
            return __result_ret;
        }
        
        public static java.nio.file.attribute.FileAttribute asFileAttribute(global::java.util.Set arg0)
        {
            // The result is wrapped in FileAttributeJNIImpl because the Java method returns the
            // FileAttribute interface type.
            java.nio.file.attribute.FileAttributeJNIImpl __result_ret = new java.nio.file.attribute.FileAttributeJNIImpl(asFileAttribute_mid2.CallObject(null, arg0));
            return __result_ret;
        }
        
    }
}
