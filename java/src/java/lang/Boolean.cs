/*
 * Mirrors java.lang.Boolean in C#: each constructor and method forwards through JNI to the Java
 * class, and each object result is wrapped in a new C# wrapper. The static constructor looks up
 * the class, two constructors and twelve methods once. Static Java methods are fetched with
 * GetStaticMethod and invoked with a null target, and instance methods are invoked with this.
 * equals, toString and hashCode override the base versions, so C# callers get Java's own equality,
 * text and hash.
 */
namespace java.lang { 
    using Caffeine;
    using Caffeine.Jni;

    public sealed class Boolean : java.lang.Object, global::java.io.Serializable, global::java.lang.Comparable {
    
        private static readonly JClass clazz;
        static Boolean() {
            clazz = JClass.ForName("java/lang/Boolean");
            ctor0 = clazz.GetConstructor(@"(Z)V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
            toString_mid0 = clazz.GetStaticMethod(@"toString", @"(Z)Ljava/lang/String;");
            compareTo_mid1 = clazz.GetMethod(@"compareTo", @"(Ljava/lang/Boolean;)I");
            compareTo_mid2 = clazz.GetMethod(@"compareTo", @"(Ljava/lang/Object;)I");
            getBoolean_mid3 = clazz.GetStaticMethod(@"getBoolean", @"(Ljava/lang/String;)Z");
            booleanValue_mid4 = clazz.GetMethod(@"booleanValue", @"()Z");
            valueOf_mid5 = clazz.GetStaticMethod(@"valueOf", @"(Ljava/lang/String;)Ljava/lang/Boolean;");
            valueOf_mid6 = clazz.GetStaticMethod(@"valueOf", @"(Z)Ljava/lang/Boolean;");
            compare_mid7 = clazz.GetStaticMethod(@"compare", @"(ZZ)I");
            parseBoolean_mid8 = clazz.GetStaticMethod(@"parseBoolean", @"(Ljava/lang/String;)Z");
            equals_mid9 = clazz.GetMethod(@"equals", @"(Ljava/lang/Object;)Z");
            toString_mid10 = clazz.GetMethod(@"toString", @"()Ljava/lang/String;");
            hashCode_mid11 = clazz.GetMethod(@"hashCode", @"()I");
        }
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        /// <summary>
        /// Builds a new Java Boolean through the (Z)V constructor. The next constructor uses
        /// (String)V, which Java treats as true only for "true" in any letter case.
        /// </summary>
        public Boolean(global::System.Boolean arg0) : base(ctor0, arg0) {}
        public Boolean(String arg0) : base(ctor1, arg0) {}
        protected Boolean(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java reference, as the static methods below do with their results.
        /// </summary>
        public Boolean(JObject other) : base(other) {}
        private static readonly JMethod toString_mid0;
        private static readonly JMethod compareTo_mid1;
        private static readonly JMethod compareTo_mid2;
        private static readonly JMethod getBoolean_mid3;
        private static readonly JMethod booleanValue_mid4;
        private static readonly JMethod valueOf_mid5;
        private static readonly JMethod valueOf_mid6;
        private static readonly JMethod compare_mid7;
        private static readonly JMethod parseBoolean_mid8;
        private static readonly JMethod equals_mid9;
        private static readonly JMethod toString_mid10;
        private static readonly JMethod hashCode_mid11;
        
        public static JClass JClass { get {
            return clazz;
        }}
        
        /// <summary>
        /// The null target matches the static lookup of toString_mid0. Static and instance IDs must
        /// not be swapped between the two kinds of call.
        /// </summary>
        public static String toString(global::System.Boolean arg0) {
            var __ret = new String(toString_mid0.CallObject(null, arg0));
            return __ret;
        }
        
        public int compareTo(Boolean arg0) {
            var __ret = compareTo_mid1.CallInt(this, arg0);
            return __ret;
        }
        
        public int compareTo(Object arg0) {
            var __ret = compareTo_mid2.CallInt(this, arg0);
            return __ret;
        }
        
        /// <summary>
        /// Java reads the system property named by arg0 and returns true only if its value equals
        /// "true", ignoring case. For example, getBoolean("x") is false when x is not set.
        /// </summary>
        public static global::System.Boolean getBoolean(String arg0) {
            var __ret = getBoolean_mid3.CallBoolean(null, arg0);
            return __ret;
        }
        
        public global::System.Boolean booleanValue() {
            var __ret = booleanValue_mid4.CallBoolean(this);
            return __ret;
        }
        
        /// <summary>
        /// Each call wraps the result in a fresh C# object, even when Java returns a shared
        /// instance. Compare results with equals, not by reference.
        /// </summary>
        public static Boolean valueOf(String arg0) {
            var __ret = new Boolean(valueOf_mid5.CallObject(null, arg0));
            return __ret;
        }
        
        public static Boolean valueOf(global::System.Boolean arg0) {
            var __ret = new Boolean(valueOf_mid6.CallObject(null, arg0));
            return __ret;
        }
        
        /// <summary>
        /// Java returns 0 for equal values, 1 for (true, false) and -1 for (false, true).
        /// </summary>
        public static int compare(global::System.Boolean arg0, global::System.Boolean arg1) {
            var __ret = compare_mid7.CallInt(null, arg0, arg1);
            return __ret;
        }
        
        /// <summary>
        /// Follows the same rule as the String constructor: parseBoolean("TRUE") is true, while
        /// "yes" or null give false.
        /// </summary>
        public static global::System.Boolean parseBoolean(String arg0) {
            var __ret = parseBoolean_mid8.CallBoolean(null, arg0);
            return __ret;
        }
        
        override
        public global::System.Boolean equals(Object arg0) {
            var __ret = equals_mid9.CallBoolean(this, arg0);
            return __ret;
        }
        
        override
        public String toString() {
            var __ret = new String(toString_mid10.CallObject(this));
            return __ret;
        }
        
        override
        public int hashCode() {
            var __ret = hashCode_mid11.CallInt(this);
            return __ret;
        }
        
    }
}
