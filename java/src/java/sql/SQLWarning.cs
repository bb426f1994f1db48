/*
 * Exposes java/sql/SQLWarning to C#, including the Java-side chain that links one warning to the
 * next. Eight constructors map onto descriptors the static constructor resolves once.
 * setNextWarning and getNextWarning forward to Java, so the chain lives in the Java objects and
 * the C# wrappers hold only references to them. Walk the chain by calling getNextWarning until it
 * returns null.
 */
using Caffeine.Jni;

namespace java.sql {

    
    public class SQLWarning : SQLException {
        
        
        private static readonly JClass clazz;
        
        
        private static readonly JConstructor ctor0;
        
        
        private static readonly JConstructor ctor1;
        
        
        private static readonly JConstructor ctor2;
        
        
        private static readonly JConstructor ctor3;
        
        
        private static readonly JConstructor ctor4;
        
        
        private static readonly JConstructor ctor5;
        
        
        private static readonly JConstructor ctor6;
        
        
        private static readonly JConstructor ctor7;
        
        
        private static readonly JMethod setNextWarning_mid0;
        
        
        private static readonly JMethod getNextWarning_mid1;
        
        
        /// <summary>
        /// The ctor indices follow the lookup order below and differ from those in
        /// SQLTransactionRollbackException, so match constructors by descriptor, not by index.
        /// </summary>
        static SQLWarning() {
            clazz = JClass.ForName("java/sql/SQLWarning");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;ILjava/lang/Throwable;)V");
            // The String, String, int shape corresponds to the Java constructor that takes a
            // reason, an SQLState and a vendor code.
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;I)V");
            ctor5 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor7 = clazz.GetConstructor("()V");
            // setNextWarning takes a java/sql/SQLWarning and returns nothing, and getNextWarning
            // returns the next link.
            setNextWarning_mid0 = clazz.GetMethod("setNextWarning", "(Ljava/sql/SQLWarning;)V");
            getNextWarning_mid1 = clazz.GetMethod("getNextWarning", "()Ljava/sql/SQLWarning;");
        }
        
        public SQLWarning(java.lang.Throwable arg0) : 
                base(ctor0, arg0) {
        }
        
        public SQLWarning(java.lang.String arg0, java.lang.Throwable arg1) : 
                base(ctor1, arg0, arg1) {
        }
        
        public SQLWarning(java.lang.String arg0, java.lang.String arg1, java.lang.Throwable arg2) : 
                base(ctor2, arg0, arg1, arg2) {
        }
        
        public SQLWarning(java.lang.String arg0, java.lang.String arg1, int arg2, java.lang.Throwable arg3) : 
                base(ctor3, arg0, arg1, arg2, arg3) {
        }
        
        public SQLWarning(java.lang.String arg0, java.lang.String arg1, int arg2) : 
                base(ctor4, arg0, arg1, arg2) {
        }
        
        public SQLWarning(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor5, arg0, arg1) {
        }
        
        public SQLWarning(java.lang.String arg0) : 
                base(ctor6, arg0) {
        }
        
        public SQLWarning() : 
                base(ctor7) {
        }
        
        /// <summary>
        /// Lets a subclass run its own resolved Java constructor with its arguments.
        /// </summary>
        protected SQLWarning(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java warning, and getNextWarning uses this form for each link it
        /// returns.
        /// </summary>
        public SQLWarning(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The link is stored on the Java object and this wrapper keeps nothing, so the change
        /// shows through any other wrapper of the same Java warning.
        /// </summary>
        public virtual void setNextWarning(SQLWarning arg0) {
            setNextWarning_mid0.CallVoid(this, arg0);
        }
        
        public virtual SQLWarning getNextWarning() {
            // Every call builds a new C# wrapper. Two calls therefore give distinct C# objects for
            // the same Java warning. Null marks the end of the chain.
            JObject _ret = getNextWarning_mid1.CallObject(this);
            return _ret == null ? null : new SQLWarning(_ret);
        }
    }
}
