using System;

namespace java.nio.charset.spi
{
    /// <summary>
    /// Generated class based on java.nio.charset.spi.CharsetProvider
    /// </summary>
    public sealed class CharsetProviderJNIImpl : CharsetProvider
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the charsetForName_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod charsetForName_mid0;
        /// <summary>
        /// Internal reference to the charsets_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod charsets_mid1;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static CharsetProviderJNIImpl()
        {
            
            // Resolves the same abstract Java class as the base, so calls dispatch to the wrapped
            // provider's own implementation.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/charset/spi/CharsetProvider");
            
            // Lookups are repeated here because the base class keeps its method references
            // private.
            charsetForName_mid0 = clazz.GetMethod("charsetForName", "(Ljava/lang/String;)Ljava/nio/charset/Charset;");
            charsets_mid1 = clazz.GetMethod("charsets", "()Ljava/util/Iterator;");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public CharsetProviderJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
        }
        
        public override java.nio.charset.Charset charsetForName(global::java.lang.String arg0)
        {
            var __return_val = charsetForName_mid0.CallObject(this, arg0);
            if (__return_val == null)
            {
                return null;
            }
            // The result is wrapped as CharsetJNIImpl because Charset is abstract on the .NET
            // side.
            java.nio.charset.Charset __result_ret = new java.nio.charset.CharsetJNIImpl(__return_val);
            return __result_ret;
        }
        
        public override java.util.Iterator charsets()
        {
            // The iterator is wrapped as IteratorJNIImpl, so charsets are fetched from Java as it
            // is walked.
            java.util.Iterator __return_val = new java.util.IteratorJNIImpl(charsets_mid1.CallObject(this));
            return __return_val;
        }
        
    }
}
