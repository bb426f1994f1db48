using System;

namespace java.nio.channels
{
    /// <summary>
    /// Implements java/nio/channels/SeekableByteChannel interface
    /// </summary>
    public sealed class SeekableByteChannelJNIImpl : java.lang.Object, SeekableByteChannel
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static new readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the size_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod size_mid0;
        /// <summary>
        /// Internal reference to the position_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod position_mid1;
        /// <summary>
        /// Internal reference to the position_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod position_mid2;
        /// <summary>
        /// Internal reference to the write_mid3 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod write_mid3;
        /// <summary>
        /// Internal reference to the truncate_mid4 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod truncate_mid4;
        /// <summary>
        /// Internal reference to the read_mid5 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod read_mid5;
        /// <summary>
        /// Internal reference to the close_mid6 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod close_mid6;
        /// <summary>
        /// Internal reference to the isOpen_mid7 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod isOpen_mid7;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static SeekableByteChannelJNIImpl()
        {
            // Resolved from the interface so any seekable channel implementation can be wrapped.
            clazz = Caffeine.Jni.JClass.ForName("java/nio/channels/SeekableByteChannel");
            
            size_mid0 = clazz.GetMethod("size", "()J");
            // position is overloaded: the setter takes a Java long and returns the channel, while
            // the getter takes nothing and returns a long.
            position_mid1 = clazz.GetMethod("position", "(J)Ljava/nio/channels/SeekableByteChannel;");
            position_mid2 = clazz.GetMethod("position", "()J");
            write_mid3 = clazz.GetMethod("write", "(Ljava/nio/ByteBuffer;)I");
            // truncate likewise returns the channel, matching the descriptor.
            truncate_mid4 = clazz.GetMethod("truncate", "(J)Ljava/nio/channels/SeekableByteChannel;");
            read_mid5 = clazz.GetMethod("read", "(Ljava/nio/ByteBuffer;)I");
            close_mid6 = clazz.GetMethod("close", "()V");
            isOpen_mid7 = clazz.GetMethod("isOpen", "()Z");
            
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public SeekableByteChannelJNIImpl(Caffeine.Jni.JObject other)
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
        
        public long size()
        {
            // size is a Java long, read with CallLong into a C# long.
            long __return_val = size_mid0.CallLong(this);
            return __return_val;
        }
        
        public java.nio.channels.SeekableByteChannel position(long arg0)
        {
            // The setter returns a channel reference, which is wrapped anew in a separate wrapper
            // object.
            java.nio.channels.SeekableByteChannel __result_ret = new java.nio.channels.SeekableByteChannelJNIImpl(position_mid1.CallObject(this, arg0));
            return __result_ret;
        }
        
        public long position()
        {
            long __return_val = position_mid2.CallLong(this);
            return __return_val;
        }
        
        public int write(java.nio.ByteBuffer arg0)
        {
            // The count returned by Java is passed back unchanged.
            int __return_val = write_mid3.CallInt(this, arg0);
            return __return_val;
        }
        
        public java.nio.channels.SeekableByteChannel truncate(long arg0)
        {
            var __return_val = truncate_mid4.CallObject(this, arg0);
            // As with position, the returned channel is wrapped in a new wrapper object.
            java.nio.channels.SeekableByteChannel __result_ret = new java.nio.channels.SeekableByteChannelJNIImpl(__return_val);
            return __result_ret;
        }
        
        public int read(java.nio.ByteBuffer arg0)
        {
            // The count returned by Java is passed back unchanged, including negative values.
            int __return_val = read_mid5.CallInt(this, arg0);
            return __return_val;
        }
        
        public void close()
        {
            close_mid6.CallVoid(this);
        }
        
        public bool isOpen()
        {
            bool __return_val = isOpen_mid7.CallBoolean(this);
            return __return_val;
        }
        
    }
}
