/*
 * Binds the Java abstract class java/util/ResourceBundle and its nested ResourceBundle$Control for
 * C# callers. The static constructors resolve the constructor, instance methods and static methods
 * once by JNI signature. Instance calls run on the wrapped reference, and static ones pass null as
 * the target. Every getBundle and newBundle result is wrapped in ResourceBundleJNIImpl, because
 * this class is abstract and cannot be instantiated directly. Control wraps the Java loading
 * policy that getBundle overloads accept, and its static factories return Control wrappers.
 */
using Caffeine.Jni;
using java.lang;

namespace java.util {
    /// <summary>
    /// Abstract because getKeys has no body here; ResourceBundleJNIImpl supplies it for bundles
    /// obtained from Java.
    /// </summary>
    public abstract class ResourceBundle : Object {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JMethod getObject_mid0;
        static readonly JMethod keySet_mid1;
        static readonly JMethod containsKey_mid2;
        static readonly JMethod clearCache_mid3;
        static readonly JMethod clearCache_mid4;
        static readonly JMethod getBundle_mid5;
        static readonly JMethod getBundle_mid6;
        static readonly JMethod getBundle_mid7;
        static readonly JMethod getBundle_mid8;
        static readonly JMethod getBundle_mid9;
        static readonly JMethod getBundle_mid10;
        static readonly JMethod getKeys_mid11;
        static readonly JMethod getString_mid12;
        static readonly JMethod getLocale_mid13;
        static readonly JMethod getStringArray_mid14;

        static ResourceBundle () {
            clazz = JClass.ForName ("java/util/ResourceBundle");

            ctor0 = clazz.GetConstructor ("()V");
            getObject_mid0 = clazz.GetMethod  ("getObject", "(Ljava/lang/String;)Ljava/lang/Object;");
            keySet_mid1 = clazz.GetMethod  ("keySet", "()Ljava/util/Set;");
            containsKey_mid2 = clazz.GetMethod  ("containsKey", "(Ljava/lang/String;)Z");
            // The clearCache and getBundle entries are Java static methods, so they are resolved
            // with GetStaticMethod and later called with a null target.
            clearCache_mid3 = clazz.GetStaticMethod  ("clearCache", "(Ljava/lang/ClassLoader;)V");
            clearCache_mid4 = clazz.GetStaticMethod  ("clearCache", "()V");
            getBundle_mid5 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;Ljava/util/Locale;Ljava/util/ResourceBundle$Control;)Ljava/util/ResourceBundle;");
            getBundle_mid6 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;Ljava/util/Locale;Ljava/lang/ClassLoader;Ljava/util/ResourceBundle$Control;)Ljava/util/ResourceBundle;");
            getBundle_mid7 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;Ljava/util/Locale;Ljava/lang/ClassLoader;)Ljava/util/ResourceBundle;");
            getBundle_mid8 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;)Ljava/util/ResourceBundle;");
            getBundle_mid9 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;Ljava/util/ResourceBundle$Control;)Ljava/util/ResourceBundle;");
            getBundle_mid10 = clazz.GetStaticMethod  ("getBundle", "(Ljava/lang/String;Ljava/util/Locale;)Ljava/util/ResourceBundle;");
            getKeys_mid11 = clazz.GetMethod  ("getKeys", "()Ljava/util/Enumeration;");
            getString_mid12 = clazz.GetMethod  ("getString", "(Ljava/lang/String;)Ljava/lang/String;");
            getLocale_mid13 = clazz.GetMethod  ("getLocale", "()Ljava/util/Locale;");
            getStringArray_mid14 = clazz.GetMethod  ("getStringArray", "(Ljava/lang/String;)[Ljava/lang/String;");
        }

        public ResourceBundle () : base (ctor0)
        {}

        /// <summary>
        /// Gives subclasses a way to call a Java constructor of their own with arbitrary arguments.
        /// </summary>
        protected ResourceBundle (JConstructor ctr, params object[] args) : base (ctr, args)
        {}		
#region Constructors

		/// <summary>
		/// Wraps an existing Java bundle reference; ResourceBundleJNIImpl's only constructor chains
		/// here.
		/// </summary>
		public ResourceBundle (JObject other) : base (other)
		{}		
		public static JClass JClass {
			get { return clazz; }
		}
#endregion

#region Methods

		/// <summary>
		/// Returns the value as a plain java.lang.Object wrapper, so the caller must convert it to
		/// a more specific type.
		/// </summary>
		public java.lang.Object getObject(java.lang.String arg0)
		{
			return new java.lang.Object (getObject_mid0.CallObject(this, arg0));
		}

		public virtual Set keySet()
		{
			// The Java Set is wrapped in SetJNIImpl to expose the C# Set interface.
			return new SetJNIImpl (keySet_mid1.CallObject(this));
		}

		public virtual bool containsKey(java.lang.String arg0)
		{
			return containsKey_mid2.CallBoolean(this, arg0);
		}

		public static void clearCache(java.lang.ClassLoader arg0)
		{
            // A null target is used because clearCache is static on the Java side.
            clearCache_mid3.CallVoid(null, arg0);
		}

		public static void clearCache()
		{
            clearCache_mid4.CallVoid(null);
		}

		/// <summary>
		/// Each getBundle overload maps to exactly one Java signature, so choosing the C# overload
		/// picks the Java one. The returned bundle is wrapped in ResourceBundleJNIImpl, the sealed
		/// concrete subclass.
		/// </summary>
		public static ResourceBundle getBundle(java.lang.String arg0, Locale arg1, ResourceBundle.Control arg2)
		{
			return new ResourceBundleJNIImpl (getBundle_mid5.CallObject(null, arg0, arg1, arg2));
		}

		public static ResourceBundle getBundle(java.lang.String arg0, Locale arg1, java.lang.ClassLoader arg2, ResourceBundle.Control arg3)
		{
			return new ResourceBundleJNIImpl (getBundle_mid6.CallObject(null, arg0, arg1, arg2, arg3));
		}

		public static ResourceBundle getBundle(java.lang.String arg0, Locale arg1, java.lang.ClassLoader arg2)
		{
			return new ResourceBundleJNIImpl (getBundle_mid7.CallObject(null, arg0, arg1, arg2));
		}

		public static ResourceBundle getBundle(java.lang.String arg0)
		{
			return new ResourceBundleJNIImpl (getBundle_mid8.CallObject(null, arg0));
		}

		public static ResourceBundle getBundle(java.lang.String arg0, ResourceBundle.Control arg1)
		{
			return new ResourceBundleJNIImpl (getBundle_mid9.CallObject(null, arg0, arg1));
		}

		public static ResourceBundle getBundle(java.lang.String arg0, Locale arg1)
		{
			return new ResourceBundleJNIImpl (getBundle_mid10.CallObject(null, arg0, arg1));
		}

		/// <summary>
		/// Left abstract so that each concrete wrapper decides how keys are fetched;
		/// ResourceBundleJNIImpl calls Java's getKeys.
		/// </summary>
		public abstract Enumeration getKeys();

		public java.lang.String getString(java.lang.String arg0)
		{
			return new java.lang.String (getString_mid12.CallObject(this, arg0));
		}

		public virtual Locale getLocale()
		{
			return new Locale (getLocale_mid13.CallObject(this));
		}

		public java.lang.String[] getStringArray(java.lang.String arg0)
		{
			// The array reference is wrapped in JObjectArray, and its Elements are cast through
			// object to String[]; the cast succeeds only if Elements really holds that array type.
			return (java.lang.String [])(object)(new JObjectArray (getStringArray_mid14.CallObject(this, arg0)).Elements);
		}

		/// <summary>
		/// Wraps java/util/ResourceBundle$Control, the policy object that getBundle and newBundle
		/// use for candidate locales, formats, caching and reloading.
		/// </summary>
		public class Control : Object {
			static readonly JClass clazz;

			/// <summary>
			/// Fixed here as C# values rather than read from Java; they match the values Java uses
			/// for "do not cache" (-1) and "no expiration control" (-2) in getTimeToLive results.
			/// </summary>
			public static readonly long TTL_DONT_CACHE = (long)-1;
			public static readonly long TTL_NO_EXPIRATION_CONTROL = (long)-2;
			static readonly JMethod getCandidateLocales_mid0;
			static readonly JMethod getFallbackLocale_mid1;
			static readonly JMethod getFormats_mid2;
			static readonly JMethod getTimeToLive_mid3;
			static readonly JMethod needsReload_mid4;
			static readonly JMethod newBundle_mid5;
			static readonly JMethod getControl_mid6;
			static readonly JMethod getNoFallbackControl_mid7;
			static readonly JMethod toBundleName_mid8;
			static readonly JMethod toResourceName_mid9;

			static Control () {
				clazz = JClass.ForName ("java/util/ResourceBundle$Control");

				getCandidateLocales_mid0 = clazz.GetMethod  ("getCandidateLocales", "(Ljava/lang/String;Ljava/util/Locale;)Ljava/util/List;");
				getFallbackLocale_mid1 = clazz.GetMethod  ("getFallbackLocale", "(Ljava/lang/String;Ljava/util/Locale;)Ljava/util/Locale;");
				getFormats_mid2 = clazz.GetMethod  ("getFormats", "(Ljava/lang/String;)Ljava/util/List;");
				getTimeToLive_mid3 = clazz.GetMethod  ("getTimeToLive", "(Ljava/lang/String;Ljava/util/Locale;)J");
				// The trailing J in the signature is a Java long, so arg5 of needsReload must
				// reach JNI as a 64-bit value.
				needsReload_mid4 = clazz.GetMethod  ("needsReload", "(Ljava/lang/String;Ljava/util/Locale;Ljava/lang/String;Ljava/lang/ClassLoader;Ljava/util/ResourceBundle;J)Z");
				newBundle_mid5 = clazz.GetMethod  ("newBundle", "(Ljava/lang/String;Ljava/util/Locale;Ljava/lang/String;Ljava/lang/ClassLoader;Z)Ljava/util/ResourceBundle;");
				getControl_mid6 = clazz.GetStaticMethod  ("getControl", "(Ljava/util/List;)Ljava/util/ResourceBundle$Control;");
				getNoFallbackControl_mid7 = clazz.GetStaticMethod  ("getNoFallbackControl", "(Ljava/util/List;)Ljava/util/ResourceBundle$Control;");
				toBundleName_mid8 = clazz.GetMethod  ("toBundleName", "(Ljava/lang/String;Ljava/util/Locale;)Ljava/lang/String;");
				toResourceName_mid9 = clazz.GetMethod  ("toResourceName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			}

			/// <summary>
			/// No public constructor creates a new Java Control; instances come from wrapping
			/// existing references or from getControl and getNoFallbackControl.
			/// </summary>
			protected Control (JConstructor ctr, params object[] args) : base (ctr, args)
			{}			
#region Constructors

			public Control (JObject other) : base (other)
			{}			
			public static new JClass JClass {
				get { return clazz; }
			}
#endregion

#region Methods

			public virtual List getCandidateLocales(java.lang.String arg0, Locale arg1)
			{
				// The Java List is wrapped in ListJNIImpl so callers can treat it as the C# List
				// interface.
				return new ListJNIImpl (getCandidateLocales_mid0.CallObject(this, arg0, arg1));
			}

			public virtual Locale getFallbackLocale(java.lang.String arg0, Locale arg1)
			{
				return new Locale (getFallbackLocale_mid1.CallObject(this, arg0, arg1));
			}

			public virtual List getFormats(java.lang.String arg0)
			{
				return new ListJNIImpl (getFormats_mid2.CallObject(this, arg0));
			}

			public virtual long getTimeToLive(java.lang.String arg0, Locale arg1)
			{
				return getTimeToLive_mid3.CallLong(this, arg0, arg1);
			}

			public virtual bool needsReload(java.lang.String arg0, Locale arg1, java.lang.String arg2, java.lang.ClassLoader arg3, ResourceBundle arg4, long arg5)
			{
				return needsReload_mid4.CallBoolean(this, arg0, arg1, arg2, arg3, arg4, arg5);
			}

			public virtual ResourceBundle newBundle(java.lang.String arg0, Locale arg1, java.lang.String arg2, java.lang.ClassLoader arg3, bool arg4)
			{
				// The bool arg4 corresponds to the Z parameter in the signature; the resulting
				// bundle is wrapped like the getBundle results.
				return new ResourceBundleJNIImpl (newBundle_mid5.CallObject(this, arg0, arg1, arg2, arg3, arg4));
			}

			public static ResourceBundle.Control getControl(List arg0)
			{
				// Control is concrete, so the static factory result is wrapped directly in Control
				// rather than in a separate implementation class.
				return new Control (getControl_mid6.CallObject(null, arg0));
			}

			public static ResourceBundle.Control getNoFallbackControl(List arg0)
			{
				return new Control (getNoFallbackControl_mid7.CallObject(null, arg0));
			}

			public virtual java.lang.String toBundleName(java.lang.String arg0, Locale arg1)
			{
				return new java.lang.String (toBundleName_mid8.CallObject(this, arg0, arg1));
			}

			/// <summary>
			/// Declared non-virtual, unlike the other instance methods here, so subclasses cannot
			/// override it.
			/// </summary>
			public java.lang.String toResourceName(java.lang.String arg0, java.lang.String arg1)
			{
				return new java.lang.String (toResourceName_mid9.CallObject(this, arg0, arg1));
			}
#endregion
		}
        #endregion
	}
}
