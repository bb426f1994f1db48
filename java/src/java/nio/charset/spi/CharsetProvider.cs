using System;

namespace java.nio.charset.spi
{
    /// <summary>
    /// Generated class based on java.nio.charset.spi.CharsetProvider
    /// </summary>
    public abstract class CharsetProvider : java.lang.Object
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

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
        static CharsetProvider()
        {
            
            // Instance methods are bound here against the abstract Java class, even though the C#
            // members are abstract.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/charset/spi/CharsetProvider");
            
            charsetForName_mid0 = clazz.GetMethod("charsetForName", "(Ljava/lang/String;)Ljava/nio/charset/Charset;");
            charsets_mid1 = clazz.GetMethod("charsets", "()Ljava/util/Iterator;");
            
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected CharsetProvider(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public CharsetProvider(Caffeine.Jni.JObject other)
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
        
        /// <summary>
        /// Subclasses supply the behaviour; CharsetProviderJNIImpl forwards these calls to the
        /// wrapped Java object.
        /// </summary>
        public abstract java.nio.charset.Charset charsetForName(global::java.lang.String arg0);
        public abstract java.util.Iterator charsets();
    }
}
