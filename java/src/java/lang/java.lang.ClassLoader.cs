/*
 * Exposes the JVM's java.lang.ClassLoader to C# as an abstract wrapper. The static constructor
 * resolves the Java class and one method ID per wrapped method. Each member then forwards its
 * arguments through the matching ID, passing this as the receiver, or a null JObject for static
 * methods. Returned references are wrapped in a C# type chosen per result: concrete wrappers such
 * as Class and java.net.URL directly, and JNIImpl classes where the declared Java return type is
 * abstract or an interface. All instances share the IDs, which are set before any member can run.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.lang
{
    public abstract class ClassLoader : Object
    {
        /// <summary>
        /// Handle for java/lang/ClassLoader. SecureClassLoader and URLClassLoader each keep their
        /// own handle rather than reading this one.
        /// </summary>
        private static readonly JClass clazz;

        static ClassLoader()
        {
            clazz = JClass.ForName("java/lang/ClassLoader");
            // Descriptors use JVM type notation: (Ljava/lang/String;)Ljava/lang/Class; means one
            // String parameter returning a Class. Every later call reuses the ID stored here.
            loadClass_mid0 = clazz.GetMethod("loadClass", "(Ljava/lang/String;)Ljava/lang/Class;");
            // Static Java methods are looked up with GetStaticMethod and instance ones with
            // GetMethod, matching how each wrapper later calls them.
            getSystemClassLoader_mid1 = clazz.GetStaticMethod("getSystemClassLoader",
                "()Ljava/lang/ClassLoader;");
            getResource_mid2 =
                clazz.GetMethod("getResource", "(Ljava/lang/String;)Ljava/net/URL;");
            getResourceAsStream_mid3 = clazz.GetMethod("getResourceAsStream",
                "(Ljava/lang/String;)Ljava/io/InputStream;");
            getSystemResource_mid4 = clazz.GetStaticMethod("getSystemResource",
                "(Ljava/lang/String;)Ljava/net/URL;");
            getSystemResourceAsStream_mid5 = clazz.GetStaticMethod("getSystemResourceAsStream",
                "(Ljava/lang/String;)Ljava/io/InputStream;");
            clearAssertionStatus_mid6 = clazz.GetMethod("clearAssertionStatus", "()V");
            getParent_mid7 = clazz.GetMethod("getParent", "()Ljava/lang/ClassLoader;");
            getResources_mid8 =
                clazz.GetMethod("getResources", "(Ljava/lang/String;)Ljava/util/Enumeration;");
            getSystemResources_mid9 = clazz.GetStaticMethod("getSystemResources",
                "(Ljava/lang/String;)Ljava/util/Enumeration;");
            setClassAssertionStatus_mid10 =
                clazz.GetMethod("setClassAssertionStatus", "(Ljava/lang/String;Z)V");
            setDefaultAssertionStatus_mid11 =
                clazz.GetMethod("setDefaultAssertionStatus", "(Z)V");
            setPackageAssertionStatus_mid12 =
                clazz.GetMethod("setPackageAssertionStatus", "(Ljava/lang/String;Z)V");
        }

        /// <summary>
        /// Lets subclasses such as SecureClassLoader pass their own constructor ID and arguments up
        /// the chain.
        /// </summary>
        protected ClassLoader(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an already obtained Java reference; no constructor ID is involved.
        /// </summary>
        public ClassLoader(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public virtual Class loadClass(String arg0)
        {
            var _ret = new Class(loadClass_mid0.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod loadClass_mid0;

        public static ClassLoader getSystemClassLoader()
        {
            // ClassLoader is abstract, so the result is wrapped in ClassLoaderJNIImpl. The
            // receiver is a null JObject because the Java method is static.
            var _ret = new ClassLoaderJNIImpl(getSystemClassLoader_mid1.CallObject((JObject) null));
            return _ret;
        }

        private static readonly JMethod getSystemClassLoader_mid1;

        public virtual java.net.URL getResource(String arg0)
        {
            var _ret = new java.net.URL(getResource_mid2.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod getResource_mid2;

        public virtual java.io.InputStream getResourceAsStream(String arg0)
        {
            // InputStream results are wrapped by InputStreamJNIImpl. URLClassLoader overrides this
            // method with an ID of its own.
            var _ret = new java.io.InputStreamJNIImpl(getResourceAsStream_mid3.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod getResourceAsStream_mid3;

        public static java.net.URL getSystemResource(String arg0)
        {
            var _ret = new java.net.URL(getSystemResource_mid4.CallObject((JObject) null, arg0));
            return _ret;
        }

        private static readonly JMethod getSystemResource_mid4;

        public static java.io.InputStream getSystemResourceAsStream(String arg0)
        {
            var _ret =
                new java.io.InputStreamJNIImpl(getSystemResourceAsStream_mid5.CallObject((JObject) null,
                    arg0));
            return _ret;
        }

        private static readonly JMethod getSystemResourceAsStream_mid5;

        public virtual void clearAssertionStatus()
        {
            clearAssertionStatus_mid6.CallVoid(this);
        }

        private static readonly JMethod clearAssertionStatus_mid6;

        /// <summary>
        /// Unlike most members here this is not virtual, so subclasses cannot replace it. The
        /// parent is wrapped as ClassLoaderJNIImpl because ClassLoader itself cannot be
        /// instantiated.
        /// </summary>
        public ClassLoader getParent()
        {
            var _ret = new ClassLoaderJNIImpl(getParent_mid7.CallObject(this));
            return _ret;
        }

        private static readonly JMethod getParent_mid7;

        public virtual java.util.Enumeration getResources(String arg0)
        {
            var _ret = new java.util.EnumerationJNIImpl(getResources_mid8.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod getResources_mid8;

        public static java.util.Enumeration getSystemResources(String arg0)
        {
            var _ret =
                new java.util.EnumerationJNIImpl(getSystemResources_mid9.CallObject((JObject) null, arg0));
            return _ret;
        }

        private static readonly JMethod getSystemResources_mid9;

        public virtual void setClassAssertionStatus(String arg0, bool arg1)
        {
            // arg1 fills the Z (boolean) slot of the (Ljava/lang/String;Z)V descriptor, and the
            // call returns nothing.
            setClassAssertionStatus_mid10.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod setClassAssertionStatus_mid10;

        public virtual void setDefaultAssertionStatus(bool arg0)
        {
            setDefaultAssertionStatus_mid11.CallVoid(this, arg0);
        }

        private static readonly JMethod setDefaultAssertionStatus_mid11;

        public virtual void setPackageAssertionStatus(String arg0, bool arg1)
        {
            setPackageAssertionStatus_mid12.CallVoid(this, arg0, arg1);
        }

        private static readonly JMethod setPackageAssertionStatus_mid12;
    }
}
