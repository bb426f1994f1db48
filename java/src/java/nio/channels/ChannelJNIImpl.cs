/*
 * Wraps any Java object that implements java/nio/channels/Channel so that C# code can use it
 * through the Channel interface. The static constructor resolves close and isOpen once. Each C#
 * method then forwards to the Java method on the wrapped object.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.nio.channels
{    
    public sealed class ChannelJNIImpl : java.lang.Object, Channel
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod close_mid0;
        private static readonly JMethod isOpen_mid1;
        
        static ChannelJNIImpl()
        {   
            // Looks up the interface rather than a concrete class. Method ids taken from an
            // interface still dispatch to the implementation of the wrapped object.
            clazz = JClass.ForName("java/nio/channels/Channel");
            
            close_mid0 = clazz.GetMethod("close", "()V");
            isOpen_mid1 = clazz.GetMethod("isOpen", "()Z");
        }

        public ChannelJNIImpl(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        public void close(){
            close_mid0.CallVoid(this, new object[] {
                });
        }
        
        /// <summary>
        /// Returns the Java boolean as is. No state is cached on the C# side, so every call asks
        /// Java again.
        /// </summary>
        public bool isOpen(){
            bool __ret = isOpen_mid1.CallBoolean(this, new object[] {
                });
            return __ret;
        }
    }
}
