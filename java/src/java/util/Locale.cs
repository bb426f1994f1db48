/*
 * Exposes the JVM's java.util.Locale class and its nested Builder and Category types to C# through
 * the Caffeine.Jni bridge. Each type's static constructor looks up the Java class by its JNI name
 * once. It then resolves the constructor and method IDs and stores them in static readonly fields.
 * Each C# member forwards its arguments to the matching Java member and wraps the returned
 * reference in a new C# proxy. No locale data is kept on the C# side, so all state lives in the
 * JVM, including the process-wide defaults that setDefault changes and getDefault reads.
 */
namespace java.util
{
    #pragma warning disable 1591

    /// <summary>
    /// Sealed proxy for one Java Locale. The Java object referenced through the base class is its
    /// only state, and equality, hashing and toString are all computed by the Java side.
    /// </summary>
    public sealed class Locale : global::java.lang.Object, global::java.lang.Cloneable, global::java.io.Serializable
    {
        /// <summary>
        /// Class handle for java/util/Locale, set once in the static constructor. The new modifier
        /// hides the base class's handle so lookups here target Locale itself.
        /// </summary>
        new private static readonly global::Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Both extension keys are fixed C# values and are not read from the Java class. They are
        /// meant for getExtension; for example, getExtension(UNICODE_LOCALE_EXTENSION) sends 'u'
        /// and asks for the Unicode locale extension.
        /// </summary>
        public static readonly char PRIVATE_USE_EXTENSION = 'x';
        public static readonly char UNICODE_LOCALE_EXTENSION = 'u';
        /// <summary>
        /// Gives callers the resolved class handle, for example for their own lookups against
        /// java/util/Locale.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass {
            get {return clazz;}
        }

        /// <summary>
        /// Runs once before the first use of Locale, so every later call reuses these IDs. If any
        /// lookup here throws, the runtime reports a TypeInitializationException on that use and on
        /// every later use of the type. The strings are JNI descriptors:
        /// (Ljava/lang/String;Ljava/lang/String;)V is a void constructor taking two strings.
        /// Overloads such as the two getDisplayCountry forms differ only in these strings, so each
        /// descriptor must match its Java overload exactly.
        /// </summary>
        static Locale ()
        {
            clazz = global::Caffeine.Jni.JClass.ForName ("java/util/Locale");
            ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            clone_mid0 = clazz.GetMethod ("clone", "()Ljava/lang/Object;");
            // Static members are resolved with GetStaticMethod and later invoked with a null
            // receiver. Instance members use GetMethod and pass this as the receiver.
            getDefault_mid1 = clazz.GetStaticMethod ("getDefault", "(Ljava/util/Locale$Category;)Ljava/util/Locale;");
            getDefault_mid2 = clazz.GetStaticMethod ("getDefault", "()Ljava/util/Locale;");
            getLanguage_mid3 = clazz.GetMethod ("getLanguage", "()Ljava/lang/String;");
            forLanguageTag_mid4 = clazz.GetStaticMethod ("forLanguageTag", "(Ljava/lang/String;)Ljava/util/Locale;");
            getAvailableLocales_mid5 = clazz.GetStaticMethod ("getAvailableLocales", "()[Ljava/util/Locale;");
            getCountry_mid6 = clazz.GetMethod ("getCountry", "()Ljava/lang/String;");
            getDisplayCountry_mid7 = clazz.GetMethod ("getDisplayCountry", "()Ljava/lang/String;");
            getDisplayCountry_mid8 = clazz.GetMethod ("getDisplayCountry", "(Ljava/util/Locale;)Ljava/lang/String;");
            getDisplayLanguage_mid9 = clazz.GetMethod ("getDisplayLanguage", "()Ljava/lang/String;");
            getDisplayLanguage_mid10 = clazz.GetMethod ("getDisplayLanguage", "(Ljava/util/Locale;)Ljava/lang/String;");
            getDisplayName_mid11 = clazz.GetMethod ("getDisplayName", "(Ljava/util/Locale;)Ljava/lang/String;");
            getDisplayName_mid12 = clazz.GetMethod ("getDisplayName", "()Ljava/lang/String;");
            getDisplayScript_mid13 = clazz.GetMethod ("getDisplayScript", "()Ljava/lang/String;");
            getDisplayScript_mid14 = clazz.GetMethod ("getDisplayScript", "(Ljava/util/Locale;)Ljava/lang/String;");
            getDisplayVariant_mid15 = clazz.GetMethod ("getDisplayVariant", "(Ljava/util/Locale;)Ljava/lang/String;");
            getDisplayVariant_mid16 = clazz.GetMethod ("getDisplayVariant", "()Ljava/lang/String;");
            getExtension_mid17 = clazz.GetMethod ("getExtension", "(C)Ljava/lang/String;");
            getExtensionKeys_mid18 = clazz.GetMethod ("getExtensionKeys", "()Ljava/util/Set;");
            getISO3Country_mid19 = clazz.GetMethod ("getISO3Country", "()Ljava/lang/String;");
            getISO3Language_mid20 = clazz.GetMethod ("getISO3Language", "()Ljava/lang/String;");
            getISOCountries_mid21 = clazz.GetStaticMethod ("getISOCountries", "()[Ljava/lang/String;");
            getISOLanguages_mid22 = clazz.GetStaticMethod ("getISOLanguages", "()[Ljava/lang/String;");
            getScript_mid23 = clazz.GetMethod ("getScript", "()Ljava/lang/String;");
            getUnicodeLocaleAttributes_mid24 = clazz.GetMethod ("getUnicodeLocaleAttributes", "()Ljava/util/Set;");
            getUnicodeLocaleKeys_mid25 = clazz.GetMethod ("getUnicodeLocaleKeys", "()Ljava/util/Set;");
            getUnicodeLocaleType_mid26 = clazz.GetMethod ("getUnicodeLocaleType", "(Ljava/lang/String;)Ljava/lang/String;");
            getVariant_mid27 = clazz.GetMethod ("getVariant", "()Ljava/lang/String;");
            setDefault_mid28 = clazz.GetStaticMethod ("setDefault", "(Ljava/util/Locale;)V");
            setDefault_mid29 = clazz.GetStaticMethod ("setDefault", "(Ljava/util/Locale$Category;Ljava/util/Locale;)V");
            toLanguageTag_mid30 = clazz.GetMethod ("toLanguageTag", "()Ljava/lang/String;");
            equals_mid31 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
            toString_mid32 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
            hashCode_mid33 = clazz.GetMethod ("hashCode", "()I");
        }

        /// <summary>
        /// The three public constructors each create a new Java Locale from one, two or three
        /// strings, passed in Java parameter order. For example, new Locale(lang, country) runs the
        /// two-string Java constructor through ctor1.
        /// </summary>
        static readonly global::Caffeine.Jni.JConstructor ctor0;
        public Locale (global::java.lang.String arg0) : base(ctor0, arg0)
        {
        }

        static readonly global::Caffeine.Jni.JConstructor ctor1;
        public Locale (global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor1, arg0, arg1)
        {
        }

        static readonly global::Caffeine.Jni.JConstructor ctor2;
        public Locale (global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2) : base(ctor2, arg0, arg1, arg2)
        {
        }
        /// <summary>
        /// Forwards any resolved constructor and its arguments to the base class, which creates the
        /// Java object.
        /// </summary>
        protected Locale (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java reference and creates no new Java object. Every method here that
        /// returns a Locale builds its result this way.
        /// </summary>
        public Locale (global::Caffeine.Jni.JObject other) : base(other)
        {
        }

        static readonly global::Caffeine.Jni.JMethod clone_mid0;
        /// <summary>
        /// The Java clone comes back wrapped as java.lang.Object, not as Locale.
        /// </summary>
        public global::java.lang.Object clone ()
        {
            return new global::java.lang.Object (clone_mid0.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDefault_mid1;
        /// <summary>
        /// The null receiver marks this as a static call. arg0 selects which of the JVM's
        /// per-category defaults is read.
        /// </summary>
        public static global::java.util.Locale getDefault (global::java.util.Locale.Category arg0)
        {
            return new global::java.util.Locale (getDefault_mid1.CallObject (null, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDefault_mid2;
        /// <summary>
        /// Each call returns a new wrapper even when the JVM default has not changed, so compare
        /// results with equals, not by reference.
        /// </summary>
        public static global::java.util.Locale getDefault ()
        {
            return new global::java.util.Locale (getDefault_mid2.CallObject (null));
        }

        static readonly global::Caffeine.Jni.JMethod getLanguage_mid3;
        public global::java.lang.String getLanguage ()
        {
            return new global::java.lang.String (getLanguage_mid3.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod forLanguageTag_mid4;
        /// <summary>
        /// Java parses arg0 as a language tag. For example, "en-US" gives a locale whose
        /// getLanguage is "en" and whose getCountry is "US".
        /// </summary>
        public static global::java.util.Locale forLanguageTag (global::java.lang.String arg0)
        {
            return new global::java.util.Locale (forLanguageTag_mid4.CallObject (null, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getAvailableLocales_mid5;
        public static global::java.util.Locale[] getAvailableLocales ()
        {
            // The Java array arrives as one reference, and JObjectArray exposes its elements. The
            // cast through object compiles whatever type Elements is declared as, and the runtime
            // checks the array conversion when it runs.
            global::Caffeine.Jni.JObjectArray jniArray = new global::Caffeine.Jni.JObjectArray(getAvailableLocales_mid5.CallObject (null));
            return (Locale[])(object)jniArray.Elements;
        }

        static readonly global::Caffeine.Jni.JMethod getCountry_mid6;
        public global::java.lang.String getCountry ()
        {
            return new global::java.lang.String (getCountry_mid6.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayCountry_mid7;
        public global::java.lang.String getDisplayCountry ()
        {
            return new global::java.lang.String (getDisplayCountry_mid7.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayCountry_mid8;
        /// <summary>
        /// Overloads that take a Locale render the name in that locale's language. The
        /// parameterless forms use the JVM's default display locale.
        /// </summary>
        public global::java.lang.String getDisplayCountry (global::java.util.Locale arg0)
        {
            return new global::java.lang.String (getDisplayCountry_mid8.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayLanguage_mid9;
        public global::java.lang.String getDisplayLanguage ()
        {
            return new global::java.lang.String (getDisplayLanguage_mid9.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayLanguage_mid10;
        public global::java.lang.String getDisplayLanguage (global::java.util.Locale arg0)
        {
            return new global::java.lang.String (getDisplayLanguage_mid10.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayName_mid11;
        public global::java.lang.String getDisplayName (global::java.util.Locale arg0)
        {
            return new global::java.lang.String (getDisplayName_mid11.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayName_mid12;
        public global::java.lang.String getDisplayName ()
        {
            return new global::java.lang.String (getDisplayName_mid12.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayScript_mid13;
        public global::java.lang.String getDisplayScript ()
        {
            return new global::java.lang.String (getDisplayScript_mid13.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayScript_mid14;
        public global::java.lang.String getDisplayScript (global::java.util.Locale arg0)
        {
            return new global::java.lang.String (getDisplayScript_mid14.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayVariant_mid15;
        public global::java.lang.String getDisplayVariant (global::java.util.Locale arg0)
        {
            return new global::java.lang.String (getDisplayVariant_mid15.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getDisplayVariant_mid16;
        public global::java.lang.String getDisplayVariant ()
        {
            return new global::java.lang.String (getDisplayVariant_mid16.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getExtension_mid17;
        /// <summary>
        /// The C# char goes to Java as a Java char; both are 16-bit code units, so any value passes
        /// through unchanged.
        /// </summary>
        public global::java.lang.String getExtension (char arg0)
        {
            return new global::java.lang.String (getExtension_mid17.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getExtensionKeys_mid18;
        /// <summary>
        /// The Java set is returned as a SetJNIImpl built from the returned reference.
        /// getUnicodeLocaleAttributes and getUnicodeLocaleKeys use the same path.
        /// </summary>
        public global::java.util.Set getExtensionKeys ()
        {
            return new global::java.util.SetJNIImpl (getExtensionKeys_mid18.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getISO3Country_mid19;
        public global::java.lang.String getISO3Country ()
        {
            return new global::java.lang.String (getISO3Country_mid19.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getISO3Language_mid20;
        public global::java.lang.String getISO3Language ()
        {
            return new global::java.lang.String (getISO3Language_mid20.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getISOCountries_mid21;
        /// <summary>
        /// Uses the same array path as getAvailableLocales, but the elements are String.
        /// getISOLanguages below follows the same path.
        /// </summary>
        public static global::java.lang.String[] getISOCountries ()
        {
            global::Caffeine.Jni.JObjectArray jniArray = new global::Caffeine.Jni.JObjectArray(getISOCountries_mid21.CallObject (null));
            return (global::java.lang.String[])(object)jniArray.Elements;
        }

        static readonly global::Caffeine.Jni.JMethod getISOLanguages_mid22;
        public static global::java.lang.String[] getISOLanguages ()
        {
            global::Caffeine.Jni.JObjectArray jniArray = new global::Caffeine.Jni.JObjectArray(getISOLanguages_mid22.CallObject (null));
            return (global::java.lang.String[])(object)jniArray.Elements;
        }

        static readonly global::Caffeine.Jni.JMethod getScript_mid23;
        public global::java.lang.String getScript ()
        {
            return new global::java.lang.String (getScript_mid23.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getUnicodeLocaleAttributes_mid24;
        public global::java.util.Set getUnicodeLocaleAttributes ()
        {
            return new global::java.util.SetJNIImpl (getUnicodeLocaleAttributes_mid24.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getUnicodeLocaleKeys_mid25;
        public global::java.util.Set getUnicodeLocaleKeys ()
        {
            return new global::java.util.SetJNIImpl (getUnicodeLocaleKeys_mid25.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getUnicodeLocaleType_mid26;
        /// <summary>
        /// arg0 is a Unicode locale key such as "ca". The result is the type given for that key in
        /// the 'u' extension.
        /// </summary>
        public global::java.lang.String getUnicodeLocaleType (global::java.lang.String arg0)
        {
            return new global::java.lang.String (getUnicodeLocaleType_mid26.CallObject (this, arg0));
        }

        static readonly global::Caffeine.Jni.JMethod getVariant_mid27;
        public global::java.lang.String getVariant ()
        {
            return new global::java.lang.String (getVariant_mid27.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod setDefault_mid28;
        /// <summary>
        /// Changes the JVM-wide default, so every later getDefault call from any caller, in C# or
        /// Java, sees the new locale. This one-argument form also resets the per-category defaults.
        /// </summary>
        public static void setDefault (global::java.util.Locale arg0)
        {
            setDefault_mid28.CallVoid (null, arg0);
        }

        static readonly global::Caffeine.Jni.JMethod setDefault_mid29;
        /// <summary>
        /// Changes only the default for the given category and leaves the other categories as they
        /// were.
        /// </summary>
        public static void setDefault (global::java.util.Locale.Category arg0, global::java.util.Locale arg1)
        {
            setDefault_mid29.CallVoid (null, arg0, arg1);
        }

        static readonly global::Caffeine.Jni.JMethod toLanguageTag_mid30;
        public global::java.lang.String toLanguageTag ()
        {
            return new global::java.lang.String (toLanguageTag_mid30.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod equals_mid31;
        /// <summary>
        /// Equality is decided in the JVM, and hashCode below is too. Two different wrapper objects
        /// for equal Java locales therefore compare equal and return the same hash.
        /// </summary>
        override public bool equals (global::java.lang.Object arg0)
        {
            return equals_mid31.CallBoolean (this, arg0);
        }

        static readonly global::Caffeine.Jni.JMethod toString_mid32;
        sealed override public global::java.lang.String toString ()
        {
            return new global::java.lang.String (toString_mid32.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod hashCode_mid33;
        override public int hashCode ()
        {
            return hashCode_mid33.CallInt (this);
        }

        /// <summary>
        /// Proxy for Java's Locale.Builder. Create a builder with the parameterless constructor,
        /// set fields with chained setters, and finish with build, which returns a new Locale
        /// wrapper.
        /// </summary>
        public sealed class Builder : global::java.lang.Object
        {

            /// <summary>
            /// new hides both the base handle and the JClass property, so this nested type reports
            /// java/util/Locale$Builder. The $ separates a nested class from its outer class in JNI
            /// names.
            /// </summary>
            new private static readonly global::Caffeine.Jni.JClass clazz;
            new public static global::Caffeine.Jni.JClass JClass {
                get {return clazz;}
            }

            /// <summary>
            /// Resolves the Builder constructor and methods once, the same way Locale's static
            /// constructor does. Every setter descriptor returns Ljava/util/Locale$Builder; so that
            /// calls can be chained.
            /// </summary>
            static Builder ()
            {
                clazz = global::Caffeine.Jni.JClass.ForName ("java/util/Locale$Builder");
                ctor0 = clazz.GetConstructor ("()V");
                clear_mid0 = clazz.GetMethod ("clear", "()Ljava/util/Locale$Builder;");
                setLanguageTag_mid1 = clazz.GetMethod ("setLanguageTag", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setLocale_mid2 = clazz.GetMethod ("setLocale", "(Ljava/util/Locale;)Ljava/util/Locale$Builder;");
                build_mid3 = clazz.GetMethod ("build", "()Ljava/util/Locale;");
                clearExtensions_mid4 = clazz.GetMethod ("clearExtensions", "()Ljava/util/Locale$Builder;");
                addUnicodeLocaleAttribute_mid5 = clazz.GetMethod ("addUnicodeLocaleAttribute", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                removeUnicodeLocaleAttribute_mid6 = clazz.GetMethod ("removeUnicodeLocaleAttribute", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setExtension_mid7 = clazz.GetMethod ("setExtension", "(CLjava/lang/String;)Ljava/util/Locale$Builder;");
                setLanguage_mid8 = clazz.GetMethod ("setLanguage", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setRegion_mid9 = clazz.GetMethod ("setRegion", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setScript_mid10 = clazz.GetMethod ("setScript", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setUnicodeLocaleKeyword_mid11 = clazz.GetMethod ("setUnicodeLocaleKeyword", "(Ljava/lang/String;Ljava/lang/String;)Ljava/util/Locale$Builder;");
                setVariant_mid12 = clazz.GetMethod ("setVariant", "(Ljava/lang/String;)Ljava/util/Locale$Builder;");
            }


            static readonly global::Caffeine.Jni.JConstructor ctor0;
            public Builder () : base(ctor0)
            {
            }
            protected Builder (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }

            public Builder (global::Caffeine.Jni.JObject other) : base(other)
            {
            }

            /// <summary>
            /// Each setter wraps the Java return value in a new Builder. Java's setters return the
            /// same builder, so these wrappers all refer to one Java object and chained calls keep
            /// changing it.
            /// </summary>
            static readonly global::Caffeine.Jni.JMethod clear_mid0;
            public global::java.util.Locale.Builder clear ()
            {
                return new global::java.util.Locale.Builder (clear_mid0.CallObject (this));
            }

            static readonly global::Caffeine.Jni.JMethod setLanguageTag_mid1;
            /// <summary>
            /// Replaces the builder's fields from a language tag. An ill-formed tag makes the Java
            /// call throw.
            /// </summary>
            public global::java.util.Locale.Builder setLanguageTag (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (setLanguageTag_mid1.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod setLocale_mid2;
            public global::java.util.Locale.Builder setLocale (global::java.util.Locale arg0)
            {
                return new global::java.util.Locale.Builder (setLocale_mid2.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod build_mid3;
            /// <summary>
            /// Builds a Locale from the builder's current fields. The builder stays usable, so
            /// build can be called again after more setters.
            /// </summary>
            public global::java.util.Locale build ()
            {
                return new global::java.util.Locale (build_mid3.CallObject (this));
            }

            static readonly global::Caffeine.Jni.JMethod clearExtensions_mid4;
            public global::java.util.Locale.Builder clearExtensions ()
            {
                return new global::java.util.Locale.Builder (clearExtensions_mid4.CallObject (this));
            }

            static readonly global::Caffeine.Jni.JMethod addUnicodeLocaleAttribute_mid5;
            public global::java.util.Locale.Builder addUnicodeLocaleAttribute (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (addUnicodeLocaleAttribute_mid5.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod removeUnicodeLocaleAttribute_mid6;
            public global::java.util.Locale.Builder removeUnicodeLocaleAttribute (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (removeUnicodeLocaleAttribute_mid6.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod setExtension_mid7;
            /// <summary>
            /// arg0 is the extension key, for example UNICODE_LOCALE_EXTENSION. It is passed as a
            /// Java char before the value string, matching the descriptor (CLjava/lang/String;).
            /// </summary>
            public global::java.util.Locale.Builder setExtension (char arg0, global::java.lang.String arg1)
            {
                return new global::java.util.Locale.Builder (setExtension_mid7.CallObject (this, arg0, arg1));
            }

            static readonly global::Caffeine.Jni.JMethod setLanguage_mid8;
            public global::java.util.Locale.Builder setLanguage (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (setLanguage_mid8.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod setRegion_mid9;
            public global::java.util.Locale.Builder setRegion (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (setRegion_mid9.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod setScript_mid10;
            public global::java.util.Locale.Builder setScript (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (setScript_mid10.CallObject (this, arg0));
            }

            static readonly global::Caffeine.Jni.JMethod setUnicodeLocaleKeyword_mid11;
            /// <summary>
            /// arg0 is the Unicode key and arg1 is its type, both given as strings in that order.
            /// </summary>
            public global::java.util.Locale.Builder setUnicodeLocaleKeyword (global::java.lang.String arg0, global::java.lang.String arg1)
            {
                return new global::java.util.Locale.Builder (setUnicodeLocaleKeyword_mid11.CallObject (this, arg0, arg1));
            }

            static readonly global::Caffeine.Jni.JMethod setVariant_mid12;
            public global::java.util.Locale.Builder setVariant (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Builder (setVariant_mid12.CallObject (this, arg0));
            }

        }
        /// <summary>
        /// Proxy for the Java enum Locale.Category, whose constants choose which default getDefault
        /// and setDefault act on. It has no public creating constructor, so instances come from
        /// values, valueOf or a wrapped reference.
        /// </summary>
        public sealed class Category : global::java.lang.Enum
        {
            new private static readonly global::Caffeine.Jni.JClass clazz;
            new public static global::Caffeine.Jni.JClass JClass {
                get {return clazz;}
            }

            /// <summary>
            /// Resolves only the two static enum helpers; each constant is obtained through them
            /// instead of through a field lookup.
            /// </summary>
            static Category ()
            {
                clazz = global::Caffeine.Jni.JClass.ForName ("java/util/Locale$Category");
                values_mid0 = clazz.GetStaticMethod ("values", "()[Ljava/util/Locale$Category;");
                valueOf_mid1 = clazz.GetStaticMethod ("valueOf", "(Ljava/lang/String;)Ljava/util/Locale$Category;");
            }

            protected Category (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }

            public Category (global::Caffeine.Jni.JObject other) : base(other)
            {
            }

            static readonly global::Caffeine.Jni.JMethod values_mid0;
            /// <summary>
            /// Returns the constants in Java declaration order, using the same JObjectArray path
            /// and runtime-checked cast as getAvailableLocales.
            /// </summary>
            public static global::java.util.Locale.Category[] values ()
            {
                global::Caffeine.Jni.JObjectArray jniArray = new global::Caffeine.Jni.JObjectArray(values_mid0.CallObject (null));
                return (Locale.Category[])(object)jniArray.Elements;
            }

            static readonly global::Caffeine.Jni.JMethod valueOf_mid1;
            /// <summary>
            /// Looks up a constant by its exact Java name. If arg0 matches no declared constant,
            /// the Java call throws.
            /// </summary>
            public static global::java.util.Locale.Category valueOf (global::java.lang.String arg0)
            {
                return new global::java.util.Locale.Category (valueOf_mid1.CallObject (null, arg0));
            }
        }
    }
    #pragma warning restore 1591
}
