using System;

namespace java.net
{
    /// <summary>
    /// Generated class based on java.net.URISyntaxException
    /// </summary>
    public class URISyntaxException : java.lang.Exception
    {
        /// <summary>
        /// Internal reference to the class defnition
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;

        /// <summary>
        /// Internal reference to the ctor0 constructor
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor0;
        /// <summary>
        /// Internal reference to the ctor1 constructor
        /// </summary>
        private static readonly Caffeine.Jni.JConstructor ctor1;
        
        /// <summary>
        /// Internal reference to the getIndex_mid0 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getIndex_mid0;
        /// <summary>
        /// Internal reference to the getInput_mid1 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getInput_mid1;
        /// <summary>
        /// Internal reference to the getReason_mid2 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getReason_mid2;
        /// <summary>
        /// Internal reference to the getMessage_mid3 method
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getMessage_mid3;
        
        /// <summary>
        /// Setup static method references and other backend things here
        /// </summary>
        static URISyntaxException()
        {
            // Two constructors are bound here, differing only in the trailing int parameter.
            clazz = Caffeine.Jni.JClass.ForName("java/net/URISyntaxException");
            
            // The three-argument form takes input, reason and index, in that order.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            getIndex_mid0 = clazz.GetMethod("getIndex", "()I");
            getInput_mid1 = clazz.GetMethod("getInput", "()Ljava/lang/String;");
            getReason_mid2 = clazz.GetMethod("getReason", "()Ljava/lang/String;");
            getMessage_mid3 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
            
        }
        
        /// <summary>
        /// Arguments go to Java in the order input, reason, index as the descriptor requires.
        /// </summary>
        public URISyntaxException(global::java.lang.String arg0, global::java.lang.String arg1, int arg2) : base(ctor0, arg0, arg1, arg2)
        {
        }
        
        public URISyntaxException(global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor1, arg0, arg1)
        {
        }
        
        /// <summary>
        /// For internal use only
        /// </summary>
        protected URISyntaxException(Caffeine.Jni.JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        /// <summary>
        /// Internal method used to reference the JNI object, do not use this.
        /// </summary>
        public URISyntaxException(Caffeine.Jni.JObject other)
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
        
        public virtual int getIndex()
        {
            // Returns the index value held by the Java exception.
            int __return_val = getIndex_mid0.CallInt(this);
            return __return_val;
        }
        
        public virtual java.lang.String getInput()
        {
            java.lang.String __return_val = new java.lang.String(getInput_mid1.CallObject(this));
            return __return_val;
        }
        
        public virtual java.lang.String getReason()
        {
            java.lang.String __return_val = new java.lang.String(getReason_mid2.CallObject(this));
            return __return_val;
        }
        
        /// <summary>
        /// Overrides getMessage so the text is produced by the Java exception's own getMessage.
        /// </summary>
        public override java.lang.String getMessage()
        {
            java.lang.String __return_val = new java.lang.String(getMessage_mid3.CallObject(this));
            return __return_val;
        }
        
    }
}
