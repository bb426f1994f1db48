/*
 * Wraps any Java object that implements java/nio/channels/WritableByteChannel so that C# code can
 * use it through WritableByteChannel. The class is resolved once, along with write, close and
 * isOpen. Each C# method forwards to the matching Java method on the wrapped object and returns
 * the Java result unchanged.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.channels
{    
    public sealed class WritableByteChannelJNIImpl : java.lang.Object, WritableByteChannel
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod write_mid0;
        private static readonly JMethod close_mid1;
        private static readonly JMethod isOpen_mid2;
        
        static WritableByteChannelJNIImpl()
        {   
            clazz = JClass.ForName("java/nio/channels/WritableByteChannel");
            
            // Per the JNI descriptors, write takes a ByteBuffer and returns an int, close returns
            // void and isOpen returns a boolean.
            write_mid0 = clazz.GetMethod("write", "(Ljava/nio/ByteBuffer;)I");
            close_mid1 = clazz.GetMethod("close", "()V");
            isOpen_mid2 = clazz.GetMethod("isOpen", "()Z");
        }

        public WritableByteChannelJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Passes the buffer as the only argument and returns the int that Java gives back, the
        /// number of bytes written.
        /// </summary>
        public int write(ByteBuffer arg0){
            int __ret = write_mid0.CallInt(this, new object[] { arg0});
            return __ret;
        }
        
        public void close(){
            close_mid1.CallVoid(this, new object[] {
                });
        }
        
        public bool isOpen(){
            bool __ret = isOpen_mid2.CallBoolean(this, new object[] {
                });
            return __ret;
        }
    }
}
