/*
 * Exposes the Java security policy class to C# through JNI. A static constructor resolves the Java
 * class, its constructor and each method once, by name and JNI type descriptor. Every C# member
 * then forwards its arguments through the stored handle: instance methods pass this as the Java
 * target, and static ones pass null. Object results come back as raw references. They are wrapped
 * in a concrete JNIImpl or wrapper class, because the declared return types, such as the abstract
 * Policy and the Parameters interface, cannot be built directly. URIParameter follows the same
 * pattern for a concrete class, whose public constructor creates a new Java object from a URI.
 */
using System;
using Caffeine.Jni;

namespace java.security
{
    public abstract partial class Policy : java.lang.Object
    {
        /// <summary>
        /// Builds the Java object through the no-argument descriptor "()V". C# runs the static
        /// constructor first, so ctor0 is already resolved here. Because Policy is abstract, only
        /// subclasses reach this constructor.
        /// </summary>
        public Policy() : base(ctor0)
        {
     
         }

        /// <summary>
        /// Wraps a Java object that already implements Policy$Parameters, which gives getParameters
        /// a concrete type to return for that interface.
        /// </summary>
        public sealed class ParametersJNIImpl : java.lang.Object, Parameters
        {
            static ParametersJNIImpl()
            {
                // JNI names nested Java types with a dollar sign, so the outer and inner class
                // names are joined by $ rather than a dot.
                clazz = Caffeine.Jni.JClass.ForName("java/security/Policy$Parameters");
            }

            public ParametersJNIImpl(Caffeine.Jni.JObject other)
                : base(other)
            {
       
            }

            private static readonly Caffeine.Jni.JClass clazz;
            public static Caffeine.Jni.JClass JClass
            {
                get { return clazz; }
            }
        }
        /// <summary>
        /// Lets a subclass pick another resolved Java constructor and pass its arguments in the
        /// order that constructor's descriptor lists them.
        /// </summary>
        protected Policy(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Adopts an existing Java reference instead of creating a new Java object.
        /// </summary>
        public Policy(JObject other) : base(other) { }

        /// <summary>
        /// Each descriptor must match the Java signature exactly, and it is the only thing that
        /// tells same-named overloads apart. For example, getInstance_mid2 lists
        /// Ljava/security/Provider; as its third parameter and returns Ljava/security/Policy;, so
        /// it binds to the overload that takes a type, parameters and a Provider.
        /// </summary>
        static Policy()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/Policy");
            ctor0 = clazz.GetConstructor("()V");
            // Static Java methods are looked up with GetStaticMethod and later called with a null
            // target, while instance methods use GetMethod.
            getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Policy$Parameters;)Ljava/security/Policy;");
            getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Policy$Parameters;Ljava/lang/String;)Ljava/security/Policy;");
            getInstance_mid2 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;Ljava/security/Policy$Parameters;Ljava/security/Provider;)Ljava/security/Policy;");
            getPermissions_mid3 = clazz.GetMethod("getPermissions", "(Ljava/security/CodeSource;)Ljava/security/PermissionCollection;");
            getPermissions_mid4 = clazz.GetMethod("getPermissions", "(Ljava/security/ProtectionDomain;)Ljava/security/PermissionCollection;");
            implies_mid5 = clazz.GetMethod("implies", "(Ljava/security/ProtectionDomain;Ljava/security/Permission;)Z");
            getType_mid6 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getParameters_mid7 = clazz.GetMethod("getParameters", "()Ljava/security/Policy$Parameters;");
            getProvider_mid8 = clazz.GetMethod("getProvider", "()Ljava/security/Provider;");
            getPolicy_mid9 = clazz.GetStaticMethod("getPolicy", "()Ljava/security/Policy;");
            refresh_mid10 = clazz.GetMethod("refresh", "()V");
            setPolicy_mid11 = clazz.GetStaticMethod("setPolicy", "(Ljava/security/Policy;)V");
        }

        private static readonly Caffeine.Jni.JClass clazz;
        public static Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        private static readonly Caffeine.Jni.JConstructor ctor0;

        private static readonly Caffeine.Jni.JMethod getInstance_mid0;
        /// <summary>
        /// Passes null as the target because the Java method is static. The returned reference is
        /// wrapped in PolicyJNIImpl since Policy itself is abstract.
        /// </summary>
        public static java.security.Policy getInstance(java.lang.String arg0, java.security.Policy.Parameters arg1)
        {
            java.security.PolicyJNIImpl __return = new java.security.PolicyJNIImpl(getInstance_mid0.CallObject(null, arg0, arg1));
            return ((java.security.Policy)__return);
        }

        private static readonly Caffeine.Jni.JMethod getInstance_mid1;
        /// <summary>
        /// Same call as the two-argument form, with a String as the third argument, bound to its
        /// own descriptor.
        /// </summary>
        public static java.security.Policy getInstance(java.lang.String arg0, java.security.Policy.Parameters arg1, java.lang.String arg2)
        {
            java.security.PolicyJNIImpl __return = new java.security.PolicyJNIImpl(getInstance_mid1.CallObject(null, arg0, arg1, arg2));
            return ((java.security.Policy)__return);
        }

        private static readonly Caffeine.Jni.JMethod getInstance_mid2;
        /// <summary>
        /// Differs from the String overload only in its third argument, a Provider. C# overload
        /// resolution picks it at compile time, and getInstance_mid2's descriptor picks the Java
        /// method at run time.
        /// </summary>
        public static java.security.Policy getInstance(java.lang.String arg0, java.security.Policy.Parameters arg1, java.security.Provider arg2)
        {
            java.security.PolicyJNIImpl __return = new java.security.PolicyJNIImpl(getInstance_mid2.CallObject(null, arg0, arg1, arg2));
            return ((java.security.Policy)__return);
        }

        private static readonly Caffeine.Jni.JMethod getPermissions_mid3;
        /// <summary>
        /// Asks the Java policy for the permissions of a code source and wraps the returned
        /// collection in PermissionCollectionJNIImpl.
        /// </summary>
        public virtual java.security.PermissionCollection getPermissions(java.security.CodeSource arg0)
        {
            java.security.PermissionCollectionJNIImpl __return = new java.security.PermissionCollectionJNIImpl(getPermissions_mid3.CallObject(this, arg0));
            return ((java.security.PermissionCollection)__return);
        }

        private static readonly Caffeine.Jni.JMethod getPermissions_mid4;
        /// <summary>
        /// Same as the CodeSource overload but keyed by a ProtectionDomain, using the separate
        /// getPermissions_mid4 handle.
        /// </summary>
        public virtual java.security.PermissionCollection getPermissions(java.security.ProtectionDomain arg0)
        {
            java.security.PermissionCollectionJNIImpl __return = new java.security.PermissionCollectionJNIImpl(getPermissions_mid4.CallObject(this, arg0));
            return ((java.security.PermissionCollection)__return);
        }

        private static readonly Caffeine.Jni.JMethod implies_mid5;
        /// <summary>
        /// The descriptor ends in Z, a JNI boolean, so CallBoolean yields a C# bool with no
        /// wrapping.
        /// </summary>
        public virtual bool implies(java.security.ProtectionDomain arg0, java.security.Permission arg1)
        {
            bool __return = implies_mid5.CallBoolean(this, arg0, arg1);
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod getType_mid6;
        /// <summary>
        /// Wraps the returned reference in the java.lang.String wrapper rather than converting it
        /// to a .NET string.
        /// </summary>
        public virtual java.lang.String getType()
        {
            java.lang.String __return = new java.lang.String(getType_mid6.CallObject(this));
            return __return;
        }

        private static readonly Caffeine.Jni.JMethod getParameters_mid7;
        public virtual java.security.Policy.Parameters getParameters()
        {
            java.security.Policy.ParametersJNIImpl __return = new java.security.Policy.ParametersJNIImpl(getParameters_mid7.CallObject(this));
            return ((java.security.Policy.Parameters)__return);
        }

        private static readonly Caffeine.Jni.JMethod getProvider_mid8;
        public virtual java.security.Provider getProvider()
        {
            java.security.ProviderJNIImpl __return = new java.security.ProviderJNIImpl(getProvider_mid8.CallObject(this));
            return ((java.security.Provider)__return);
        }

        private static readonly Caffeine.Jni.JMethod getPolicy_mid9;
        /// <summary>
        /// Static: reads the policy installed in the Java runtime, passing null as the target.
        /// </summary>
        public static java.security.Policy getPolicy()
        {
            java.security.PolicyJNIImpl __return = new java.security.PolicyJNIImpl(getPolicy_mid9.CallObject(null));
            return ((java.security.Policy)__return);
        }

        private static readonly Caffeine.Jni.JMethod refresh_mid10;
        /// <summary>
        /// Nothing is cached on this side, so later calls see whatever the Java object now reports.
        /// </summary>
        public virtual void refresh()
        {
            refresh_mid10.CallVoid(this);
        }

        private static readonly Caffeine.Jni.JMethod setPolicy_mid11;
        /// <summary>
        /// Static setter that installs the given policy in the Java runtime. The wrapper is passed
        /// as the only argument.
        /// </summary>
        public static void setPolicy(java.security.Policy arg0)
        {
            setPolicy_mid11.CallVoid(null, arg0);
        }
    } /* JAVA: java.security.Policy */

    /// <summary>
    /// Implements both Policy.Parameters and the login Configuration.Parameters, so one instance
    /// can be passed to either API.
    /// </summary>
    public class URIParameter : java.lang.Object, Policy.Parameters, javax.security.auth.login.Configuration.Parameters
    {
        /// <summary>
        /// Unlike Policy, this creates a new Java object through the "(Ljava/net/URI;)V"
        /// constructor, with the URI as its only argument.
        /// </summary>
        public URIParameter(java.net.URI arg0) : base(ctor0, arg0) { }

        protected URIParameter(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public URIParameter(Caffeine.Jni.JObject other) : base(other) { }

        private static readonly Caffeine.Jni.JClass clazz;
        public static Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        private static readonly Caffeine.Jni.JConstructor ctor0;

        /// <summary>
        /// Resolves the class, its URI constructor and getURI once, before any instance or static
        /// member is used.
        /// </summary>
        static URIParameter()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/URIParameter");
            ctor0 = clazz.GetConstructor("(Ljava/net/URI;)V");
            getURI_mid0 = clazz.GetMethod("getURI", "()Ljava/net/URI;");
        }

        private static readonly JMethod getURI_mid0;
        public virtual java.net.URI getURI()
        {
            // Wraps the returned reference in the java.net.URI wrapper.
            java.net.URI __return = new java.net.URI(getURI_mid0.CallObject(this));
            return __return;
        }
    }
}
