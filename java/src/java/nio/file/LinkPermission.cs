/*
 * Proxies Java's LinkPermission. It binds a name-only constructor and a name-plus-actions
 * constructor once and hands whichever one is chosen to the BasicPermission proxy base.
 */
using System;
using Caffeine.Jni;

namespace java.nio.file {
    public sealed class LinkPermission : java.security.BasicPermission {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        static LinkPermission() {
            clazz = JClass.ForName("java/nio/file/LinkPermission");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
        }
        public LinkPermission(java.lang.String arg0) : base(ctor0, arg0) {}
        /// <summary>
        /// The second string is passed through as the Java actions argument; the Java class decides
        /// which values it accepts.
        /// </summary>
        public LinkPermission(java.lang.String arg0, java.lang.String arg1) : base(ctor1, arg0, arg1) {}
        protected LinkPermission(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public LinkPermission(JObject other) : base(other) {}
        public static JClass JClass { get { return clazz; } }
    }
}
