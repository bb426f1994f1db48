/*
 * Wraps the Java class java/net/SocketAddress. The abstract base resolves the class and its
 * no-argument constructor once. The sealed SocketAddressJNIImpl subclass gives a concrete type
 * that can hold a reference to an existing Java SocketAddress.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.net
{    
    public abstract class SocketAddress : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
                
        private static readonly JConstructor ctor0;
        
        static SocketAddress()
        {   
            clazz = JClass.ForName("java/net/SocketAddress");
            
            // The JNI descriptor "()V" selects the constructor that takes no arguments.
            ctor0 = clazz.GetConstructor("()V");
        }

        /// <summary>
        /// C# runs the static constructor before this one, so ctor0 is already resolved when it is
        /// passed to the base.
        /// </summary>
        public SocketAddress() : base (ctor0, new object[] {})
        {   
        }
        protected SocketAddress(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public SocketAddress(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
     }
    
    /// <summary>
    /// Concrete subclass that can hold an existing Java SocketAddress reference, which the abstract
    /// base cannot do by itself.
    /// </summary>
    public sealed class SocketAddressJNIImpl : SocketAddress
    {
        private static readonly JClass clazz;
        
        static SocketAddressJNIImpl()
        {   
            clazz = JClass.ForName("java/net/SocketAddress");

        }
        public SocketAddressJNIImpl(JObject other) : base(other)
        {            
        }
     }
}    
