/*
 * Wraps the Java class java/math/BitSieve: the static constructor resolves the class handle once,
 * and instances either wrap an existing Java object or are built through a resolved Java
 * constructor.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.math
{   
    internal class BitSieve : java.lang.Object
    {   
        private static readonly JClass clazz;
        
        static BitSieve()
        {   
            clazz = JClass.ForName("java/math/BitSieve");
            
        }
        /// <summary>
        /// Lets subclasses create a new Java object by passing a resolved constructor and its
        /// arguments up to the base wrapper.
        /// </summary>
        protected BitSieve(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public BitSieve(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
     }
}
