/*
 * Wraps the Java UserPrincipalNotFoundException, a subclass of IOException. The static constructor
 * looks up the one-String constructor and getName. The constructor passes its string to the base
 * class, and getName calls Java and wraps the returned reference in a new java.lang.String.
 */
using Caffeine.Jni;
using java.lang;
namespace java.nio.file.attribute {
    public class UserPrincipalNotFoundException : java.io.IOException {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getName_mid0;
        static UserPrincipalNotFoundException() {
            clazz = JClass.ForName("java/nio/file/attribute/UserPrincipalNotFoundException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        }
        public UserPrincipalNotFoundException(java.lang.String arg0)
            : base(ctor0, arg0) { }
        protected UserPrincipalNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public UserPrincipalNotFoundException(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        /// <summary>
        /// Reads the name from the Java object on each call instead of keeping the constructor
        /// argument in C#.
        /// </summary>
        public virtual java.lang.String getName() {
            java.lang.String ret = new java.lang.String(getName_mid0.CallObject(this));
            return ret;
        }
    }
}
