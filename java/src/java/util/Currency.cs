using c = Caffeine.Jni.JClass;
namespace java.util
{
    /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html">the official Android API</a>.</summary> */
    public sealed class Currency : java.lang.Object, java.io.Serializable
    {
        /** <summary>The native class handle for Currency.</summary> */
        private static readonly Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("java/util/Currency");

        /** <summary>The class reference for Currency.</summary> */
        public static new Caffeine.Jni.JClass JClass
        {
            // The getter hands out the handle cached in clazz. It does not look the class up
            // again, so every caller shares one handle.
            get
            {
                return clazz;
            }
        }

        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getInstance_mid0 = clazz.GetStaticMethod("getInstance", "(Ljava/util/Locale;)Ljava/util/Currency;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getDisplayName_mid2 = clazz.GetMethod("getDisplayName", "(Ljava/util/Locale;)Ljava/lang/String;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getSymbol_mid6 = clazz.GetMethod("getSymbol", "(Ljava/util/Locale;)Ljava/lang/String;");

        /** <summary>The constructor provided for internal use by the library.</summary> */
        protected Currency(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {

        }
        /** <summary>The constructor provided for internal use by the library.</summary> */
        public Currency(Caffeine.Jni.JObject other) : base(other)
        {

        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getInstance(java.util.Locale)">the official Android API</a>.</summary> */
        public static java.util.Currency getInstance(java.util.Locale arg0)
        {
            // getInstance is static, so CallObject receives null in place of a target object. The
            // locale travels in the one-slot args array, whose order must match the signature
            // "(Ljava/util/Locale;)".
            Caffeine.Jni.JMethod mid = getInstance_mid0;
            java.util.Currency retval;
            object[] args = new object[1];
            args[0] = arg0;
            // The returned reference is always wrapped in a new Currency, so this method never
            // returns a C# null. If the lookup fails on the VM side, the VM decides what happens,
            // not this wrapper.
            retval = new java.util.Currency(mid.CallObject(null, args));
            return retval;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getInstance(java.lang.String)">the official Android API</a>.</summary> */
        public static java.util.Currency getInstance(java.lang.String arg0)
        {
            // This overload takes a String and resolves to getInstance_mid1. That field is
            // declared below the methods but after clazz, so it is still initialised by the time
            // it is read. Static fields initialise in textual order, so clazz must stay above
            // every GetMethod call.
            Caffeine.Jni.JMethod mid = getInstance_mid1;
            java.util.Currency retval;
            object[] args = new object[1];
            args[0] = arg0;
            retval = new java.util.Currency(mid.CallObject(null, args));
            return retval;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getDisplayName(java.util.Locale)">the official Android API</a>.</summary> */
        public java.lang.String getDisplayName(java.util.Locale arg0)
        {
            // This overload takes a Locale and binds to the "(Ljava/util/Locale;)" variant. The
            // parameterless overload binds to getDisplayName_mid3, and the two handles must not be
            // swapped.
            Caffeine.Jni.JMethod mid = getDisplayName_mid2;
            java.util.Currency self = this;
            java.lang.String retval;
            object[] args = new object[1];
            args[0] = arg0;
            // Passing self as the target makes this an instance call on the wrapped Currency
            // reference.
            retval = new java.lang.String(mid.CallObject(self, args));
            return retval;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getDisplayName()">the official Android API</a>.</summary> */
        public java.lang.String getDisplayName()
        {
            // No arguments are passed, matching the "()Ljava/lang/String;" signature of
            // getDisplayName_mid3.
            return new java.lang.String(getDisplayName_mid3.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getCurrencyCode()">the official Android API</a>.</summary> */
        public java.lang.String getCurrencyCode()
        {
            return new java.lang.String(getCurrencyCode_mid4.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getSymbol()">the official Android API</a>.</summary> */
        public java.lang.String getSymbol()
        {
            return new java.lang.String(getSymbol_mid5.CallObject(this));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getSymbol(java.util.Locale)">the official Android API</a>.</summary> */
        public java.lang.String getSymbol(java.util.Locale arg0)
        {
            // Like getDisplayName, this has a Locale overload (getSymbol_mid6) and a parameterless
            // one (getSymbol_mid5), each bound to its own handle.
            Caffeine.Jni.JMethod mid = getSymbol_mid6;
            java.util.Currency self = this;
            java.lang.String retval;
            object[] args = new object[1];
            args[0] = arg0;
            retval = new java.lang.String(mid.CallObject(self, args));
            return retval;
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getDefaultFractionDigits()">the official Android API</a>.</summary> */
        public int getDefaultFractionDigits()
        {
            // The Java int ("I") maps one-to-one onto the 32-bit C# int, so no conversion is
            // needed.
            return getDefaultFractionDigits_mid7.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getAvailableCurrencies()">the official Android API</a>.</summary> */
        public static java.util.Set getAvailableCurrencies()
        {
            // getAvailableCurrencies is static, so the target is null. The returned set is exposed
            // through SetJNIImpl because Set is an interface and cannot be instantiated.
            return new java.util.SetJNIImpl(getAvailableCurrencies_mid8.CallObject(null));
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#getNumericCode()">the official Android API</a>.</summary> */
        public int getNumericCode()
        {
            // The Java "I" return maps directly onto a C# int.
            return getNumericCode_mid9.CallInt(this);
        }
        /** <summary>See <a href="http://d.android.com/reference/java/util/Currency.html#toString()">the official Android API</a>.</summary> */
        public override java.lang.String toString()
        {
            // This overrides the base toString so the VM's own string form of this Currency is
            // returned, not a generic one.
            return new java.lang.String(toString_mid10.CallObject(this));
        }
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getInstance_mid1 = clazz.GetStaticMethod("getInstance", "(Ljava/lang/String;)Ljava/util/Currency;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getDisplayName_mid3 = clazz.GetMethod("getDisplayName", "()Ljava/lang/String;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getCurrencyCode_mid4 = clazz.GetMethod("getCurrencyCode", "()Ljava/lang/String;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getSymbol_mid5 = clazz.GetMethod("getSymbol", "()Ljava/lang/String;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getDefaultFractionDigits_mid7 = clazz.GetMethod("getDefaultFractionDigits", "()I");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getAvailableCurrencies_mid8 = clazz.GetStaticMethod("getAvailableCurrencies", "()Ljava/util/Set;");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod getNumericCode_mid9 = clazz.GetMethod("getNumericCode", "()I");
        /** <summary>The handle for the method of <see cref="Currency"/> that matches the specified parameters.</summary> */
        private static readonly Caffeine.Jni.JMethod toString_mid10 = clazz.GetMethod("toString", "()Ljava/lang/String;");
    }
}
