/*
 * Forwards calls to the static methods of Java's Security class over JNI. The method handles are
 * resolved once from JNI descriptors when the static fields initialize. Every call passes null as
 * the target object because the Java methods are static. Object results are wrapped in .NET proxy
 * types (String, ProviderJNIImpl or SetJNIImpl) around the returned Java reference, and array
 * results go through JObjectArray.
 */
using System;

namespace java.security
{
	using java.util;
	using java.lang;
    using Caffeine.Jni;

    public sealed class Security : java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("java/security/Security");
        private static readonly JMethod setProperty_mid0 = clazz.GetStaticMethod("setProperty", "(Ljava/lang/String;Ljava/lang/String;)V");
        private static readonly JMethod getProperty_mid1 = clazz.GetStaticMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod getProvider_mid2 = clazz.GetStaticMethod("getProvider", "(Ljava/lang/String;)Ljava/security/Provider;");
        private static readonly JMethod addProvider_mid3 = clazz.GetStaticMethod("addProvider", "(Ljava/security/Provider;)I");
        private static readonly JMethod getAlgorithmProperty_mid4 = clazz.GetStaticMethod("getAlgorithmProperty", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
        private static readonly JMethod getAlgorithms_mid5 = clazz.GetStaticMethod("getAlgorithms", "(Ljava/lang/String;)Ljava/util/Set;");
        private static readonly JMethod getProviders_mid6 = clazz.GetStaticMethod("getProviders", "(Ljava/lang/String;)[Ljava/security/Provider;");
        /// <summary>
        /// The three getProviders overloads differ only in their argument: a String filter, a Map
        /// of filters, or none. Each returns [Ljava/security/Provider;, an array of Provider.
        /// </summary>
        private static readonly JMethod getProviders_mid7 = clazz.GetStaticMethod("getProviders", "(Ljava/util/Map;)[Ljava/security/Provider;");
        private static readonly JMethod getProviders_mid8 = clazz.GetStaticMethod("getProviders", "()[Ljava/security/Provider;");
        private static readonly JMethod insertProviderAt_mid9 = clazz.GetStaticMethod("insertProviderAt", "(Ljava/security/Provider;I)I");
        private static readonly JMethod removeProvider_mid10 = clazz.GetStaticMethod("removeProvider", "(Ljava/lang/String;)V");

        /// <summary>
        /// Lets a subclass create a new Java object from a constructor handle; this class declares
        /// no constructor handle of its own.
        /// </summary>
        protected Security(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {

        }

        /// <summary>
        /// Adopts an existing Java reference rather than creating a new Java object.
        /// </summary>
        public Security(JObject other)
            : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        public static void setProperty(java.lang.String arg0, java.lang.String arg1)
        {
			setProperty_mid0.CallVoid(null, arg0, arg1);
        }

		public static java.lang.String getProperty(java.lang.String arg0)
        {
			return new java.lang.String(getProperty_mid1.CallObject(null, arg0));
        }

		public static java.security.Provider getProvider(java.lang.String arg0)
        {
			return new java.security.ProviderJNIImpl(getProvider_mid2.CallObject(null, arg0));
        }

		/// <summary>
		/// The int returned by Java is the provider's preference position, or -1 when the provider
		/// was already installed.
		/// </summary>
		public static Int32 addProvider(java.security.Provider arg0)
        {
			return addProvider_mid3.CallInt(null, arg0);
        }

		public static java.lang.String getAlgorithmProperty(java.lang.String arg0, java.lang.String arg1)
        {
			return new java.lang.String(getAlgorithmProperty_mid4.CallObject(null, arg0, arg1));
        }

		public static java.util.Set getAlgorithms(java.lang.String arg0)
        {
			return new java.util.SetJNIImpl(getAlgorithms_mid5.CallObject(null, arg0));
        }

		public static java.security.Provider[] getProviders(java.lang.String arg0)
        {
			// The Java array comes back as a plain object reference. JObjectArray exposes its
			// elements, which are then cast to the ProviderJNIImpl proxy array type.
			JObjectArray returnArray = new JObjectArray(getProviders_mid6.CallObject(null, arg0));
			return (java.security.ProviderJNIImpl[])returnArray.Elements;
        }

		public static java.security.Provider[] getProviders(java.util.Map arg0)
        {
			JObjectArray returnArray = new JObjectArray(getProviders_mid7.CallObject(null, arg0));
			return (java.security.ProviderJNIImpl[])returnArray.Elements;
        }

		public static java.security.Provider[] getProviders()
        {
			JObjectArray returnArray = new JObjectArray(getProviders_mid8.CallObject(null));
			return (java.security.ProviderJNIImpl[])returnArray.Elements;
        }

		/// <summary>
		/// arg1 is the 1-based preference position and is passed to Java unchanged; the result is
		/// the position actually used, or -1 if the provider was already installed.
		/// </summary>
		public static Int32 insertProviderAt(java.security.Provider arg0, Int32 arg1)
        {
			return insertProviderAt_mid9.CallInt(null, arg0, arg1);
        }

		public static void removeProvider(java.lang.String arg0)
        {
			removeProvider_mid10.CallVoid(null, arg0);
        }
    }
}
