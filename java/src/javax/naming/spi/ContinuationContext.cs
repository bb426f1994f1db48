/*
 * Proxies a Java naming context class that also implements Resolver, so C# code can drive it
 * through JNI. The static constructor resolves the Java class and caches one method handle per
 * overload. Each C# method calls its handle on the wrapped Java object with its arguments in
 * order, and wraps any returned reference in a matching C# proxy. Results typed as an interface
 * are wrapped with that interface's JNIImpl class, because an interface cannot be instantiated,
 * while concrete return types get their own proxy class.
 */
using System;
using Caffeine.Jni;

#pragma warning disable 109
#pragma warning disable 169
#pragma warning disable 1591
#pragma warning disable 1572
#pragma warning disable 1574
#pragma warning disable 114

namespace javax.naming.spi
{
    internal class ContinuationContext : java.lang.Object, Context, Resolver
    {
        /// <summary>
        /// Handle for the Java class; every method handle below is looked up on it, so it must be
        /// resolved before them.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        /// <summary>
        /// Overloads carry a numeric suffix in lookup order, for example list_mid0 takes a Name and
        /// list_mid1 a String; the suffix, not the name, decides which Java overload a wrapper
        /// calls.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod list_mid0;
        private static readonly Caffeine.Jni.JMethod list_mid1;
        private static readonly Caffeine.Jni.JMethod close_mid2;
        private static readonly Caffeine.Jni.JMethod rebind_mid3;
        private static readonly Caffeine.Jni.JMethod rebind_mid4;
        private static readonly Caffeine.Jni.JMethod lookup_mid5;
        private static readonly Caffeine.Jni.JMethod lookup_mid6;
        private static readonly Caffeine.Jni.JMethod bind_mid7;
        private static readonly Caffeine.Jni.JMethod bind_mid8;
        private static readonly Caffeine.Jni.JMethod rename_mid9;
        private static readonly Caffeine.Jni.JMethod rename_mid10;
        private static readonly Caffeine.Jni.JMethod unbind_mid11;
        private static readonly Caffeine.Jni.JMethod unbind_mid12;
        private static readonly Caffeine.Jni.JMethod addToEnvironment_mid13;
        private static readonly Caffeine.Jni.JMethod composeName_mid14;
        private static readonly Caffeine.Jni.JMethod composeName_mid15;
        private static readonly Caffeine.Jni.JMethod createSubcontext_mid16;
        private static readonly Caffeine.Jni.JMethod createSubcontext_mid17;
        private static readonly Caffeine.Jni.JMethod destroySubcontext_mid18;
        private static readonly Caffeine.Jni.JMethod destroySubcontext_mid19;
        private static readonly Caffeine.Jni.JMethod getEnvironment_mid20;
        private static readonly Caffeine.Jni.JMethod getNameInNamespace_mid21;
        private static readonly Caffeine.Jni.JMethod getNameParser_mid22;
        private static readonly Caffeine.Jni.JMethod getNameParser_mid23;
        private static readonly Caffeine.Jni.JMethod listBindings_mid24;
        private static readonly Caffeine.Jni.JMethod listBindings_mid25;
        private static readonly Caffeine.Jni.JMethod lookupLink_mid26;
        private static readonly Caffeine.Jni.JMethod lookupLink_mid27;
        private static readonly Caffeine.Jni.JMethod removeFromEnvironment_mid28;
        private static readonly Caffeine.Jni.JMethod resolveToClass_mid29;
        private static readonly Caffeine.Jni.JMethod resolveToClass_mid30;
        /// <summary>
        /// Each lookup gives a method name and a JNI descriptor: the part in parentheses lists the
        /// argument types and the rest is the return type. For example,
        /// (Ljava/lang/String;)Ljava/lang/Object; takes a String and returns an Object, and V means
        /// void.
        /// </summary>
        static ContinuationContext()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/spi/ContinuationContext");
            list_mid0 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            list_mid1 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            close_mid2 = clazz.GetMethod("close", "()V");
            rebind_mid3 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            rebind_mid4 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            lookup_mid5 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
            lookup_mid6 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            bind_mid7 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            bind_mid8 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            rename_mid9 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
            rename_mid10 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
            unbind_mid11 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
            unbind_mid12 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
            addToEnvironment_mid13 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
            composeName_mid14 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
            composeName_mid15 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
            createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
            destroySubcontext_mid18 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
            destroySubcontext_mid19 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
            getEnvironment_mid20 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
            getNameInNamespace_mid21 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
            getNameParser_mid22 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
            getNameParser_mid23 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
            listBindings_mid24 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            listBindings_mid25 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            lookupLink_mid26 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            lookupLink_mid27 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
            removeFromEnvironment_mid28 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
            resolveToClass_mid29 = clazz.GetMethod("resolveToClass", "(Ljava/lang/String;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;");
            resolveToClass_mid30 = clazz.GetMethod("resolveToClass", "(Ljavax/naming/Name;Ljava/lang/Class;)Ljavax/naming/spi/ResolveResult;");
        }
        
        /// <summary>
        /// Protected so a subclass can pass a constructor handle it resolved itself; this class
        /// caches none.
        /// </summary>
        protected ContinuationContext( JConstructor ctr, params object[] args ) : base( ctr, args )
        {
        }
        
        /// <summary>
        /// Wraps an existing Java reference instead of creating a new Java object.
        /// </summary>
        public ContinuationContext( JObject other ) : base( other )
        {
        }
        
        /// <summary>
        /// Declared with new to hide the base property, so JClass read through this type yields
        /// this class's handle rather than the base one.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
            /// <summary>
            /// Wrapping in NamingEnumerationJNIImpl works for any concrete enumeration Java
            /// returns, because that proxy resolves its handles on the interface.
            /// </summary>
            public virtual javax.naming.NamingEnumeration list(javax.naming.Name arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(list_mid0.CallObject(this, arg0));
        }
            /// <summary>
            /// Same wrapping as the Name overload, but it selects the handle whose descriptor takes
            /// a String.
            /// </summary>
            public virtual javax.naming.NamingEnumeration list(java.lang.String arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(list_mid1.CallObject(this, arg0));
        }
            public virtual void close()
        {
close_mid2.CallVoid(this);
        }
            /// <summary>
            /// Arguments are passed in declaration order to match the descriptor (Name, Object).
            /// </summary>
            public virtual void rebind(javax.naming.Name arg0, java.lang.Object arg1)
        {
rebind_mid3.CallVoid(this, arg0, arg1);
        }
            public virtual void rebind(java.lang.String arg0, java.lang.Object arg1)
        {
rebind_mid4.CallVoid(this, arg0, arg1);
        }
            /// <summary>
            /// The suffix order flips here: lookup_mid5 is the String overload and lookup_mid6 the
            /// Name one, unlike list and rebind.
            /// </summary>
            public virtual java.lang.Object lookup(java.lang.String arg0)
        {
            return new java.lang.Object(lookup_mid5.CallObject(this, arg0));
        }
            /// <summary>
            /// Any result is wrapped as a plain java.lang.Object proxy, so a caller needs its own
            /// wrapper to use a more specific type.
            /// </summary>
            public virtual java.lang.Object lookup(javax.naming.Name arg0)
        {
            return new java.lang.Object(lookup_mid6.CallObject(this, arg0));
        }
            public virtual void bind(javax.naming.Name arg0, java.lang.Object arg1)
        {
bind_mid7.CallVoid(this, arg0, arg1);
        }
            public virtual void bind(java.lang.String arg0, java.lang.Object arg1)
        {
bind_mid8.CallVoid(this, arg0, arg1);
        }
            /// <summary>
            /// rename_mid9 takes two Strings and rename_mid10 takes two Names, passed in the same
            /// order as the C# parameters.
            /// </summary>
            public virtual void rename(java.lang.String arg0, java.lang.String arg1)
        {
rename_mid9.CallVoid(this, arg0, arg1);
        }
            public virtual void rename(javax.naming.Name arg0, javax.naming.Name arg1)
        {
rename_mid10.CallVoid(this, arg0, arg1);
        }
            /// <summary>
            /// The suffixes flip again: unbind_mid11 is the Name overload.
            /// </summary>
            public virtual void unbind(javax.naming.Name arg0)
        {
unbind_mid11.CallVoid(this, arg0);
        }
            public virtual void unbind(java.lang.String arg0)
        {
unbind_mid12.CallVoid(this, arg0);
        }
            /// <summary>
            /// Returns the Java result wrapped as java.lang.Object; in the Java Context API this is
            /// the property's previous value.
            /// </summary>
            public virtual java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1)
        {
            return new java.lang.Object(addToEnvironment_mid13.CallObject(this, arg0, arg1));
        }
            /// <summary>
            /// Wrapped in NameJNIImpl because the descriptor returns the Name interface.
            /// </summary>
            public virtual javax.naming.Name composeName(javax.naming.Name arg0, javax.naming.Name arg1)
        {
            return new javax.naming.NameJNIImpl(composeName_mid14.CallObject(this, arg0, arg1));
        }
            /// <summary>
            /// This descriptor returns a String, so the result is wrapped as java.lang.String
            /// rather than as a Name proxy.
            /// </summary>
            public virtual java.lang.String composeName(java.lang.String arg0, java.lang.String arg1)
        {
            return new java.lang.String(composeName_mid15.CallObject(this, arg0, arg1));
        }
            /// <summary>
            /// createSubcontext_mid16 is the String overload and _mid17 the Name one; both results
            /// are wrapped in ContextJNIImpl, the proxy for the Context interface.
            /// </summary>
            public virtual javax.naming.Context createSubcontext(java.lang.String arg0)
        {
            return new javax.naming.ContextJNIImpl(createSubcontext_mid16.CallObject(this, arg0));
        }
            public virtual javax.naming.Context createSubcontext(javax.naming.Name arg0)
        {
            return new javax.naming.ContextJNIImpl(createSubcontext_mid17.CallObject(this, arg0));
        }
            /// <summary>
            /// destroySubcontext_mid18 takes a Name and _mid19 a String.
            /// </summary>
            public virtual void destroySubcontext(javax.naming.Name arg0)
        {
destroySubcontext_mid18.CallVoid(this, arg0);
        }
            public virtual void destroySubcontext(java.lang.String arg0)
        {
destroySubcontext_mid19.CallVoid(this, arg0);
        }
            /// <summary>
            /// The descriptor returns the concrete java.util.Hashtable class, so its proxy is
            /// constructed directly instead of through an interface wrapper.
            /// </summary>
            public virtual java.util.Hashtable getEnvironment()
        {
            return new java.util.Hashtable(getEnvironment_mid20.CallObject(this));
        }
            public virtual java.lang.String getNameInNamespace()
        {
            return new java.lang.String(getNameInNamespace_mid21.CallObject(this));
        }
            /// <summary>
            /// Both overloads wrap the result in NameParserJNIImpl because NameParser is an
            /// interface.
            /// </summary>
            public virtual javax.naming.NameParser getNameParser(java.lang.String arg0)
        {
            return new javax.naming.NameParserJNIImpl(getNameParser_mid22.CallObject(this, arg0));
        }
            public virtual javax.naming.NameParser getNameParser(javax.naming.Name arg0)
        {
            return new javax.naming.NameParserJNIImpl(getNameParser_mid23.CallObject(this, arg0));
        }
            /// <summary>
            /// listBindings_mid24 takes a Name and _mid25 a String; the enumeration is wrapped as
            /// in list.
            /// </summary>
            public virtual javax.naming.NamingEnumeration listBindings(javax.naming.Name arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(listBindings_mid24.CallObject(this, arg0));
        }
            public virtual javax.naming.NamingEnumeration listBindings(java.lang.String arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(listBindings_mid25.CallObject(this, arg0));
        }
            /// <summary>
            /// lookupLink_mid26 is the Name overload and _mid27 the String one.
            /// </summary>
            public virtual java.lang.Object lookupLink(javax.naming.Name arg0)
        {
            return new java.lang.Object(lookupLink_mid26.CallObject(this, arg0));
        }
            public virtual java.lang.Object lookupLink(java.lang.String arg0)
        {
            return new java.lang.Object(lookupLink_mid27.CallObject(this, arg0));
        }
            /// <summary>
            /// The removed value comes back as a plain java.lang.Object proxy.
            /// </summary>
            public virtual java.lang.Object removeFromEnvironment(java.lang.String arg0)
        {
            return new java.lang.Object(removeFromEnvironment_mid28.CallObject(this, arg0));
        }
            /// <summary>
            /// Resolver method: the descriptor takes a name and a java.lang.Class and returns the
            /// concrete ResolveResult class, which is wrapped directly; _mid29 takes a String and
            /// _mid30 a Name.
            /// </summary>
            public virtual javax.naming.spi.ResolveResult resolveToClass(java.lang.String arg0, java.lang.Class arg1)
        {
            return new javax.naming.spi.ResolveResult(resolveToClass_mid29.CallObject(this, arg0, arg1));
        }
            public virtual javax.naming.spi.ResolveResult resolveToClass(javax.naming.Name arg0, java.lang.Class arg1)
        {
            return new javax.naming.spi.ResolveResult(resolveToClass_mid30.CallObject(this, arg0, arg1));
        }
    }
}
