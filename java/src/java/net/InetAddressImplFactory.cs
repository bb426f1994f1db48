/*
 * Wraps the Java class java/net/InetAddressImplFactory. It exposes only the class handle, which is
 * resolved once in the static constructor, and constructors that wrap an existing Java object or
 * pass a resolved constructor to the base.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.net
{    
    internal class InetAddressImplFactory : java.lang.Object
    {   
        private static readonly JClass clazz;
        
        static InetAddressImplFactory()
        {   
            clazz = JClass.ForName("java/net/InetAddressImplFactory");
        }
        /// <summary>
        /// Subclasses reach the Java side through this constructor by supplying a constructor id
        /// and its arguments.
        /// </summary>
        protected InetAddressImplFactory(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public InetAddressImplFactory(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
     }   
}
