/*
 * Wraps a Java ProtectionDomain so .NET code can build one or adopt an existing reference, then
 * query it through Java calls. Static fields resolve the class, constructor and method handles
 * once, when the type is first initialized. Each getter calls its Java method and wraps the
 * returned reference in a managed wrapper before handing it back. No state is kept on the .NET
 * side beyond the Java reference held by the base Object.
 */
namespace java.security
{
    using Caffeine.Jni;

    public class ProtectionDomain : global::java.lang.Object
    {
        /// <summary>
        /// Declared before the other handles because C# runs static initializers in textual order,
        /// and the later fields would otherwise call GetConstructor and GetMethod on a null clazz.
        /// </summary>
        static readonly JClass clazz = JClass.ForName("java/security/ProtectionDomain");
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/security/CodeSource;Ljava/security/PermissionCollection;)V");
        /// <summary>
        /// The principals array is the last argument and must follow the class loader.
        /// </summary>
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/security/CodeSource;Ljava/security/PermissionCollection;Ljava/lang/ClassLoader;[Ljava/security/Principal;)V");
        static readonly JMethod getClassLoader_mid0 = clazz.GetMethod("getClassLoader", "()Ljava/lang/ClassLoader;");
        static readonly JMethod getCodeSource_mid1 = clazz.GetMethod("getCodeSource", "()Ljava/security/CodeSource;");
        static readonly JMethod getPermissions_mid2 = clazz.GetMethod("getPermissions", "()Ljava/security/PermissionCollection;");
        /// <summary>
        /// The leading bracket in the descriptor marks an array return, which is why getPrincipals
        /// goes through JObjectArray.
        /// </summary>
        static readonly JMethod getPrincipals_mid3 = clazz.GetMethod("getPrincipals", "()[Ljava/security/Principal;");
        static readonly JMethod implies_mid4 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
        static readonly JMethod toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        public ProtectionDomain(CodeSource arg0, PermissionCollection arg1) : base(ctor0, arg0, arg1)
        {
        }
        public ProtectionDomain(CodeSource arg0, PermissionCollection arg1, global::java.lang.ClassLoader arg2, Principal[] arg3) : base(ctor1, arg0, arg1, arg2, arg3)
        {
        }
        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments, so the Java object
        /// created has the subclass's type.
        /// </summary>
        protected ProtectionDomain(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        /// <summary>
        /// Adopts an existing Java reference and creates no new Java object.
        /// </summary>
        public ProtectionDomain(JObject other) : base(other)
        {
        }
        /// <summary>
        /// Hides the base JClass property, so code asking this type for its class gets the
        /// ProtectionDomain handle and not java.lang.Object's.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        public global::java.lang.ClassLoader getClassLoader()
        {
            // Wrapped in ClassLoaderJNIImpl, because the returned loader's concrete type is not
            // known.
            global::java.lang.ClassLoaderJNIImpl jresult = new global::java.lang.ClassLoaderJNIImpl(getClassLoader_mid0.CallObject(this));
            return (global::java.lang.ClassLoader)jresult;
        }
        public CodeSource getCodeSource()
        {
            // Wrapped directly in CodeSource itself, not in an implementation wrapper.
            CodeSource jresult = new CodeSource(getCodeSource_mid1.CallObject(this));
            return jresult;
        }
        public PermissionCollection getPermissions()
        {
            // Wrapped in PermissionCollectionJNIImpl and then cast back to the
            // PermissionCollection type.
            PermissionCollectionJNIImpl jresult = new PermissionCollectionJNIImpl(getPermissions_mid2.CallObject(this));
            return (PermissionCollection)jresult;
        }
        public Principal[] getPrincipals()
        {
            // Principals come back as a Java array converted through JObjectArray into
            // implementation wrappers.
            JObjectArray jarr = new JObjectArray(getPrincipals_mid3.CallObject(this));
            return (PrincipalJNIImpl[])jarr.Elements;
        }
        /// <summary>
        /// Forwards the permission check to the Java domain; the result is whatever Java computes.
        /// </summary>
        public virtual bool implies(Permission arg0)
        {
            bool jresult = implies_mid4.CallBoolean(this, arg0);
            return jresult;
        }
        public override global::java.lang.String toString()
        {
            global::java.lang.String jresult = new global::java.lang.String(toString_mid5.CallObject(this));
            return jresult;
        }
    }
}
