/*
 * Wraps the Java enum java/net/StandardProtocolFamily. The static constructor looks up the class
 * and its two static methods, values and valueOf, once. The C# methods of the same names then call
 * those methods with no receiver and wrap the Java results as C# objects.
 */
using Caffeine;
using Caffeine.Jni;
using System;

namespace java.net
{    
    public sealed class StandardProtocolFamily : java.lang.Enum, ProtocolFamily
    {
        private static readonly JClass clazz;
                
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        
        static StandardProtocolFamily()
        {   
            clazz = JClass.ForName("java/net/StandardProtocolFamily");
            
            // JNI descriptors: values takes no arguments and returns an array of this enum, and
            // valueOf takes a String and returns one constant.
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/net/StandardProtocolFamily;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/net/StandardProtocolFamily;");
        }
        protected StandardProtocolFamily(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        
        public StandardProtocolFamily(JObject other) : base(other)
        {            
        }
        
        public static JClass JClass {
            get {
                 return clazz;
            }
        }
        
        
        /// <summary>
        /// Calls the static Java values() with a null target, wraps the returned array reference in
        /// a JObjectArray and casts its Elements. The cast succeeds only if Elements already holds
        /// a StandardProtocolFamily array.
        /// </summary>
        public static global::java.net.StandardProtocolFamily[] values(){
            JObjectArray wrappedretval = new JObjectArray(values_mid0.CallObject((JObject) null, new object[] {}));
            return (global::java.net.StandardProtocolFamily[]) wrappedretval.Elements;
        }
        
        /// <summary>
        /// Each call returns a new C# wrapper around the constant that Java returns, so two calls
        /// for the same name give two distinct C# objects.
        /// </summary>
        public static StandardProtocolFamily valueOf(java.lang.String arg0){
            global::java.net.StandardProtocolFamily __ret = new StandardProtocolFamily(valueOf_mid1.CallObject((JObject) null, new object[] { arg0}));
            return __ret;
        }
    }
}
