/*
 * Proxy for the Java javax/naming/LinkRef class: the static constructor resolves the class, its
 * two constructors and getLinkName by JNI signature once, and each wrapper passes those cached
 * handles with its arguments to the JNI layer.
 */
namespace javax.naming {
    using Caffeine.Jni;

    public class LinkRef : Reference {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getLinkName_mid0;

        /// <summary>
        /// Gets the JNI type information for <see cref="LinkRef"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public LinkRef(javax.naming.Name arg0) : base(ctor0, arg0 ) { }

        public LinkRef(java.lang.String arg0) : base(ctor1, arg0 ) { }

        protected LinkRef(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public LinkRef(JObject other) : base(other) { }

        /// <summary>
        /// Calls the Java method with no arguments and wraps the returned object reference in a new
        /// java.lang.String proxy.
        /// </summary>
        public virtual java.lang.String getLinkName() {
            var __rtrn = new java.lang.String(getLinkName_mid0.CallObject(this, new object[0]));
            return __rtrn;
        }

        static LinkRef() {
            clazz = JClass.ForName(@"javax/naming/LinkRef");
            ctor0 = clazz.GetConstructor(@"(Ljavax/naming/Name;)V");
            ctor1 = clazz.GetConstructor(@"(Ljava/lang/String;)V");
            getLinkName_mid0 = clazz.GetMethod(@"getLinkName", @"()Ljava/lang/String;");
        }
    }
}
