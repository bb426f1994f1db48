using System;

namespace java.nio.channels
{
    /// <summary>
    /// Implements java/nio/channels/ReadableByteChannel interface
    /// </summary>
    public sealed class ReadableByteChannelJNIImpl : java.lang.Object, ReadableByteChannel
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the read_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod read_mid0;
        /// <summary>
        /// Internal reference to the close_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod close_mid1;
        /// <summary>
        /// Internal reference to the isOpen_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod isOpen_mid2;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static ReadableByteChannelJNIImpl()
        {
            // Resolved from the interface so any readable channel can be wrapped.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/channels/ReadableByteChannel");
            
            read_mid0 = clazz.GetMethod("read", "(Ljava/nio/ByteBuffer;)I");
            close_mid1 = clazz.GetMethod("close", "()V");
            isOpen_mid2 = clazz.GetMethod("isOpen", "()Z");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public ReadableByteChannelJNIImpl(Caffeine.Jni.JObject other)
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
        
        public int read(java.nio.ByteBuffer arg0)
        {
            // The count returned by Java is passed back unchanged; the bytes are placed in the
            // buffer on the Java side.
            int __return_val = read_mid0.CallInt(this, arg0);
            return __return_val;
        }
        
        public void close()
        {
            // close is forwarded as is; any exception it raises comes from the Java call.
            close_mid1.CallVoid(this);
        }
        
        public bool isOpen()
        {
            // Reports the open state of the Java channel, as read through CallBoolean.
            bool __return_val = isOpen_mid2.CallBoolean(this);
            return __return_val;
        }
        
    }
}
