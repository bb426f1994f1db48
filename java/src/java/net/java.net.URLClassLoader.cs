/*
 * Wraps java.net.URLClassLoader, adding URL-array constructors, static newInstance factories and
 * resource lookups on top of SecureClassLoader. The static constructor resolves three constructor
 * IDs and six method IDs on java/net/URLClassLoader. Constructors hand an ID plus arguments up the
 * ClassLoader chain, and methods call through an ID with this as receiver. getResourceAsStream
 * overrides ClassLoader's version, so calls made through a ClassLoader reference use the ID looked
 * up here.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.net
{
    public class URLClassLoader : java.security.SecureClassLoader, java.io.Closeable, java.lang.AutoCloseable
    {
        private static readonly JClass clazz;

        static URLClassLoader()
        {
            clazz = JClass.ForName("java/net/URLClassLoader");
            // [Ljava/net/URL; in a descriptor is a Java URL array. This constructor therefore
            // takes URLs, a parent ClassLoader and a URLStreamHandlerFactory.
            ctor0 = clazz.GetConstructor("([Ljava/net/URL;Ljava/lang/ClassLoader;Ljava/net/URLStreamHandlerFactory;)V");
            ctor1 = clazz.GetConstructor("([Ljava/net/URL;)V");
            ctor2 = clazz.GetConstructor("([Ljava/net/URL;Ljava/lang/ClassLoader;)V");
            newInstance_mid0 = clazz.GetStaticMethod("newInstance",
                "([Ljava/net/URL;Ljava/lang/ClassLoader;)Ljava/net/URLClassLoader;");
            newInstance_mid1 =
                clazz.GetStaticMethod("newInstance", "([Ljava/net/URL;)Ljava/net/URLClassLoader;");
            findResource_mid2 =
                clazz.GetMethod("findResource", "(Ljava/lang/String;)Ljava/net/URL;");
            findResources_mid3 =
                clazz.GetMethod("findResources", "(Ljava/lang/String;)Ljava/util/Enumeration;");
            close_mid4 = clazz.GetMethod("close", "()V");
            getURLs_mid5 = clazz.GetMethod("getURLs", "()[Ljava/net/URL;");
            getResourceAsStream_mid6 = clazz.GetMethod("getResourceAsStream",
                "(Ljava/lang/String;)Ljava/io/InputStream;");
        }

        public URLClassLoader(URL[] arg0, java.lang.ClassLoader arg1, URLStreamHandlerFactory arg2)
            : base(ctor0, arg0, arg1, arg2)
        {
        }

        private static readonly JConstructor ctor0;

        /// <summary>
        /// Casting to object makes the URL array a single params element. Without the cast, C#
        /// would take the array as the params array itself, so two URLs would become two separate
        /// arguments instead of one array.
        /// </summary>
        public URLClassLoader(URL[] arg0)
            : base(ctor1, (object) arg0)
        {
        }

        private static readonly JConstructor ctor1;

        public URLClassLoader(URL[] arg0, java.lang.ClassLoader arg1)
            : base(ctor2, arg0, arg1)
        {
        }

        private static readonly JConstructor ctor2;

        protected URLClassLoader(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public URLClassLoader(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }

        public static URLClassLoader newInstance(URL[] arg0, java.lang.ClassLoader arg1)
        {
            // Static factory: the receiver is a null JObject, and the returned reference is
            // wrapped as a concrete URLClassLoader.
            var _ret = new URLClassLoader(newInstance_mid0.CallObject((JObject) null, arg0, arg1));
            return _ret;
        }

        private static readonly JMethod newInstance_mid0;

        public static URLClassLoader newInstance(URL[] arg0)
        {
            var _ret = new URLClassLoader(newInstance_mid1.CallObject((JObject) null, (object) arg0));
            return _ret;
        }

        private static readonly JMethod newInstance_mid1;

        public virtual URL findResource(java.lang.String arg0)
        {
            var _ret = new URL(findResource_mid2.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod findResource_mid2;

        public virtual java.util.Enumeration findResources(java.lang.String arg0)
        {
            var _ret = new java.util.EnumerationJNIImpl(findResources_mid3.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod findResources_mid3;

        public virtual void close()
        {
            close_mid4.CallVoid(this);
        }

        private static readonly JMethod close_mid4;

        public virtual URL[] getURLs()
        {
            var _jobjectArray = getURLs_mid5.CallObject(this);

            // The raw array reference is wrapped in JObjectArray, and its Elements are then
            // reinterpreted as URL[].
            var _array = new JObjectArray(_jobjectArray);
            // A cast through object compiles for any element type, so a mismatch shows up only as
            // an InvalidCastException at run time.
            return (URL[]) (object) _array.Elements;
        }

        private static readonly JMethod getURLs_mid5;

        public override java.io.InputStream getResourceAsStream(java.lang.String arg0)
        {
            var _ret = new java.io.InputStreamJNIImpl(getResourceAsStream_mid6.CallObject(this, arg0));
            return _ret;
        }

        private static readonly JMethod getResourceAsStream_mid6;
    }
}
