/*
 * Wraps the Java UnknownFormatFlagsException through JNI; it has only a String constructor, plus
 * getFlags and getMessage. The static constructor resolves all three handles. Each getter calls
 * into Java and wraps the returned reference in a new C# java.lang.String wrapper.
 */
namespace java.util {
    using System;
    using Caffeine.Jni;
    
    
    public class UnknownFormatFlagsException : IllegalFormatException {
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JMethod getFlags_mid0;
        
        private static readonly JMethod getMessage_mid1;
        
        static UnknownFormatFlagsException() {
            clazz = JClass.ForName("java/util/UnknownFormatFlagsException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getFlags_mid0 = clazz.GetMethod("getFlags", "()Ljava/lang/String;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }
        
        public UnknownFormatFlagsException(java.lang.String arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        /// <summary>
        /// Protected route for subclasses that supply their own Java constructor handle and
        /// arguments.
        /// </summary>
        protected UnknownFormatFlagsException(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        public UnknownFormatFlagsException(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        public virtual java.lang.String getFlags() {
            // Each call builds a fresh wrapper around the Java string reference returned by the
            // ()Ljava/lang/String; call.
            java.lang.String ret = new java.lang.String(getFlags_mid0.CallObject(this, new object[0]));
            return ret;
        }
        
        /// <summary>
        /// Overrides the inherited wrapper, so calls go through this class's own getMessage handle,
        /// looked up here with descriptor ()Ljava/lang/String;.
        /// </summary>
        public override java.lang.String getMessage() {
            java.lang.String ret = new java.lang.String(getMessage_mid1.CallObject(this, new object[0]));
            return ret;
        }
    }
}
