using System;

namespace java.nio.file.attribute
{
    /// <summary>
    /// Implements java/nio/file/attribute/AttributeView interface
    /// </summary>
    public sealed class AttributeViewJNIImpl : java.lang.Object, AttributeView
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the name_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod name_mid0;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static AttributeViewJNIImpl()
        {
            // Resolved from the interface, so this wrapper serves any attribute view object.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/file/attribute/AttributeView");
            
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public AttributeViewJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass
        { 
            get { return clazz; }
        }
        
        public java.lang.String name()
        {
            // The Java string result is wrapped rather than converted to a .NET string.
            java.lang.String __return_val = new java.lang.String(name_mid0.CallObject(this));
            return __return_val;
        }
        
    }
}
