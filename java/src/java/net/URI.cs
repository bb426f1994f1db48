/*
 * Exposes Java's java.net.URI class to C#. The static constructor binds each constructor and
 * method once, by JNI name and type descriptor, and each wrapper forwards its call to the matching
 * handle. Every wrapper passes this as the Java receiver, together with its arguments unchanged.
 * Results that are Java objects come back as references and are wrapped in a fresh C# proxy (URI,
 * URL or java.lang.String), while int and boolean results are returned directly. C# runs the
 * static constructor before any instance or static member is used, so every wrapper can rely on
 * the handles being set.
 */
using System;
using Caffeine.Jni;

namespace java.net {
    public sealed class URI : java.lang.Object, java.lang.Comparable, java.io.Serializable {
        /// <summary>
        /// Handle to the Java class, resolved from its slash-separated JNI name. Every constructor
        /// and method handle below is looked up through it.
        /// </summary>
        private static readonly JClass clazz;
        /// <summary>
        /// Constructor handles are numbered in the order the static constructor binds them, not by
        /// argument count: ctor3 takes one string and ctor4 takes seven arguments.
        /// </summary>
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        /// <summary>
        /// Method handles carry a running numeric suffix, so overloads such as the two compareTo
        /// and the two resolve bindings get distinct fields.
        /// </summary>
        private static readonly JMethod compareTo_mid0;
        private static readonly JMethod compareTo_mid1;
        private static readonly JMethod isAbsolute_mid2;
        private static readonly JMethod resolve_mid3;
        private static readonly JMethod resolve_mid4;
        private static readonly JMethod normalize_mid5;
        private static readonly JMethod getPath_mid6;
        private static readonly JMethod getAuthority_mid7;
        private static readonly JMethod getFragment_mid8;
        private static readonly JMethod getQuery_mid9;
        private static readonly JMethod getScheme_mid10;
        private static readonly JMethod isOpaque_mid11;
        private static readonly JMethod toURL_mid12;
        private static readonly JMethod getHost_mid13;
        private static readonly JMethod create_mid14;
        private static readonly JMethod getPort_mid15;
        private static readonly JMethod getUserInfo_mid16;
        private static readonly JMethod getRawAuthority_mid17;
        private static readonly JMethod getRawFragment_mid18;
        private static readonly JMethod getRawPath_mid19;
        private static readonly JMethod getRawQuery_mid20;
        private static readonly JMethod getRawSchemeSpecificPart_mid21;
        private static readonly JMethod getRawUserInfo_mid22;
        private static readonly JMethod getSchemeSpecificPart_mid23;
        private static readonly JMethod parseServerAuthority_mid24;
        private static readonly JMethod relativize_mid25;
        private static readonly JMethod toASCIIString_mid26;
        private static readonly JMethod equals_mid27;
        private static readonly JMethod toString_mid28;
        private static readonly JMethod hashCode_mid29;
        static URI() {
            clazz = JClass.ForName("java/net/URI");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // Seven parameters: three strings, then an int (the I), then three more strings. The
            // int must stay fourth in the matching C# constructor for the arguments to line up
            // with this descriptor.
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;ILjava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            compareTo_mid0 = clazz.GetMethod("compareTo", "(Ljava/net/URI;)I");
            // This second compareTo binding takes Object, the erased signature of
            // Comparable.compareTo. It is a separate Java method from the URI-typed one above.
            compareTo_mid1 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
            isAbsolute_mid2 = clazz.GetMethod("isAbsolute", "()Z");
            resolve_mid3 = clazz.GetMethod("resolve", "(Ljava/net/URI;)Ljava/net/URI;");
            resolve_mid4 = clazz.GetMethod("resolve", "(Ljava/lang/String;)Ljava/net/URI;");
            normalize_mid5 = clazz.GetMethod("normalize", "()Ljava/net/URI;");
            getPath_mid6 = clazz.GetMethod("getPath", "()Ljava/lang/String;");
            getAuthority_mid7 = clazz.GetMethod("getAuthority", "()Ljava/lang/String;");
            getFragment_mid8 = clazz.GetMethod("getFragment", "()Ljava/lang/String;");
            getQuery_mid9 = clazz.GetMethod("getQuery", "()Ljava/lang/String;");
            getScheme_mid10 = clazz.GetMethod("getScheme", "()Ljava/lang/String;");
            isOpaque_mid11 = clazz.GetMethod("isOpaque", "()Z");
            toURL_mid12 = clazz.GetMethod("toURL", "()Ljava/net/URL;");
            getHost_mid13 = clazz.GetMethod("getHost", "()Ljava/lang/String;");
            // create is static, so it is bound with GetStaticMethod rather than GetMethod, and it
            // is later called without a receiver.
            create_mid14 = clazz.GetStaticMethod("create", "(Ljava/lang/String;)Ljava/net/URI;");
            getPort_mid15 = clazz.GetMethod("getPort", "()I");
            getUserInfo_mid16 = clazz.GetMethod("getUserInfo", "()Ljava/lang/String;");
            getRawAuthority_mid17 = clazz.GetMethod("getRawAuthority", "()Ljava/lang/String;");
            getRawFragment_mid18 = clazz.GetMethod("getRawFragment", "()Ljava/lang/String;");
            getRawPath_mid19 = clazz.GetMethod("getRawPath", "()Ljava/lang/String;");
            getRawQuery_mid20 = clazz.GetMethod("getRawQuery", "()Ljava/lang/String;");
            getRawSchemeSpecificPart_mid21 = clazz.GetMethod("getRawSchemeSpecificPart", "()Ljava/lang/String;");
            getRawUserInfo_mid22 = clazz.GetMethod("getRawUserInfo", "()Ljava/lang/String;");
            getSchemeSpecificPart_mid23 = clazz.GetMethod("getSchemeSpecificPart", "()Ljava/lang/String;");
            parseServerAuthority_mid24 = clazz.GetMethod("parseServerAuthority", "()Ljava/net/URI;");
            relativize_mid25 = clazz.GetMethod("relativize", "(Ljava/net/URI;)Ljava/net/URI;");
            toASCIIString_mid26 = clazz.GetMethod("toASCIIString", "()Ljava/lang/String;");
            equals_mid27 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid28 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid29 = clazz.GetMethod("hashCode", "()I");
        }
        /// <summary>
        /// Each public constructor hands its matching constructor handle and its arguments to the
        /// base class. C# picks the overload by argument types, so the three-, four- and
        /// five-string forms differ only in how many strings are passed.
        /// </summary>
        public URI(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor0, arg0, arg1, arg2) {}
        public URI(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3) : base(ctor1, arg0, arg1, arg2, arg3) {}
        public URI(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4) : base(ctor2, arg0, arg1, arg2, arg3, arg4) {}
        public URI(java.lang.String arg0) : base(ctor3, arg0) {}
        public URI(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, int arg3, java.lang.String arg4, java.lang.String arg5, java.lang.String arg6) : base(ctor4, arg0, arg1, arg2, arg3, arg4, arg5, arg6) {}
        /// <summary>
        /// Forwards any constructor handle and argument list straight to the base class.
        /// </summary>
        protected URI(JConstructor ctr, params object[] args) : base(ctr, args) {}
        /// <summary>
        /// Wraps an existing Java object reference; this is how results of resolve, normalize,
        /// create and similar calls become URI proxies.
        /// </summary>
        public URI(JObject other) : base(other) {}
        /// <summary>
        /// Gives callers the resolved Java class handle.
        /// </summary>
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Returns the Java int unchanged: negative, zero or positive by java.net.URI ordering.
        /// </summary>
        public int compareTo(URI arg0) {
            return compareTo_mid0.CallInt(this, arg0);
        }
        public int compareTo(java.lang.Object arg0) {
            return compareTo_mid1.CallInt(this, arg0);
        }
        public bool isAbsolute() {
            return isAbsolute_mid2.CallBoolean(this);
        }
        /// <summary>
        /// Resolution happens on the Java side and returns a new Java URI, which is wrapped in a
        /// new proxy. java.net.URI is immutable, so this URI is left as it was.
        /// </summary>
        public URI resolve(URI arg0) {
            return new URI(resolve_mid3.CallObject(this, arg0));
        }
        /// <summary>
        /// Same as the overload above, but the Java side first parses the string argument.
        /// </summary>
        public URI resolve(java.lang.String arg0) {
            return new URI(resolve_mid4.CallObject(this, arg0));
        }
        public URI normalize() {
            return new URI(normalize_mid5.CallObject(this));
        }
        /// <summary>
        /// Each string getter wraps the returned Java reference in a new java.lang.String proxy on
        /// every call, so repeated calls yield distinct C# objects.
        /// </summary>
        public java.lang.String getPath() {
            return new java.lang.String(getPath_mid6.CallObject(this));
        }
        public java.lang.String getAuthority() {
            return new java.lang.String(getAuthority_mid7.CallObject(this));
        }
        public java.lang.String getFragment() {
            return new java.lang.String(getFragment_mid8.CallObject(this));
        }
        public java.lang.String getQuery() {
            return new java.lang.String(getQuery_mid9.CallObject(this));
        }
        public java.lang.String getScheme() {
            return new java.lang.String(getScheme_mid10.CallObject(this));
        }
        public bool isOpaque() {
            return isOpaque_mid11.CallBoolean(this);
        }
        /// <summary>
        /// The Java URL result is wrapped in a URL proxy.
        /// </summary>
        public URL toURL() {
            return new URL(toURL_mid12.CallObject(this));
        }
        public java.lang.String getHost() {
            return new java.lang.String(getHost_mid13.CallObject(this));
        }
        /// <summary>
        /// Static call: the receiver argument is null and only the string is passed.
        /// </summary>
        public static URI create(java.lang.String arg0) {
            return new URI(create_mid14.CallObject(null, arg0));
        }
        /// <summary>
        /// The Java int comes back as is; java.net.URI reports -1 when no port is defined.
        /// </summary>
        public int getPort() {
            return getPort_mid15.CallInt(this);
        }
        public java.lang.String getUserInfo() {
            return new java.lang.String(getUserInfo_mid16.CallObject(this));
        }
        /// <summary>
        /// The raw getters return components with their escape sequences still in place, unlike the
        /// decoded getters above.
        /// </summary>
        public java.lang.String getRawAuthority() {
            return new java.lang.String(getRawAuthority_mid17.CallObject(this));
        }
        public java.lang.String getRawFragment() {
            return new java.lang.String(getRawFragment_mid18.CallObject(this));
        }
        public java.lang.String getRawPath() {
            return new java.lang.String(getRawPath_mid19.CallObject(this));
        }
        public java.lang.String getRawQuery() {
            return new java.lang.String(getRawQuery_mid20.CallObject(this));
        }
        public java.lang.String getRawSchemeSpecificPart() {
            return new java.lang.String(getRawSchemeSpecificPart_mid21.CallObject(this));
        }
        public java.lang.String getRawUserInfo() {
            return new java.lang.String(getRawUserInfo_mid22.CallObject(this));
        }
        public java.lang.String getSchemeSpecificPart() {
            return new java.lang.String(getSchemeSpecificPart_mid23.CallObject(this));
        }
        /// <summary>
        /// Whatever URI the Java call yields is wrapped in a new proxy.
        /// </summary>
        public URI parseServerAuthority() {
            return new URI(parseServerAuthority_mid24.CallObject(this));
        }
        /// <summary>
        /// The argument URI is passed as the Java parameter, and the relative result comes back
        /// wrapped.
        /// </summary>
        public URI relativize(URI arg0) {
            return new URI(relativize_mid25.CallObject(this, arg0));
        }
        public java.lang.String toASCIIString() {
            return new java.lang.String(toASCIIString_mid26.CallObject(this));
        }
        /// <summary>
        /// equals, toString and hashCode override the base proxy members and defer to Java.
        /// Equality and hashing therefore follow java.net.URI rules, not the reference identity of
        /// the C# wrappers.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            return equals_mid27.CallBoolean(this, arg0);
        }
        public override java.lang.String toString() {
            return new java.lang.String(toString_mid28.CallObject(this));
        }
        public override int hashCode() {
            return hashCode_mid29.CallInt(this);
        }
    }
}
