/*
 * Exposes Java's SecurityPermission to .NET over JNI. The public constructors pass a cached Java
 * constructor handle, the permission name and, in the two-string form, an actions string to
 * BasicPermission, which creates the Java object.
 */
namespace java.security
{
	using java.util;
	using java.lang;
    using Caffeine.Jni;

    public sealed class SecurityPermission : BasicPermission
    {
        private static readonly JClass clazz = JClass.ForName("java/security/SecurityPermission");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");

        public SecurityPermission(java.lang.String arg0)
            : base(ctor0, arg0)
        {

        }

        public SecurityPermission(java.lang.String arg0, java.lang.String arg1)
            : base(ctor1, arg0, arg1)
        {

        }
        protected SecurityPermission(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        /// <summary>
        /// Wraps an existing Java SecurityPermission reference instead of constructing one.
        /// </summary>
        public SecurityPermission(JObject other)
            : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
