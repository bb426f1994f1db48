/*
 * Exposes javax.naming.InitialContext to C# through JNI as an implementation of Context. The
 * static constructor resolves the Java class once and stores one handle per Java overload, 31
 * method handles in all, including the two static doLookup handles. Each public method packs its
 * arguments in descriptor order and calls its handle with this object as the receiver, or with
 * null for the static ones. Any returned reference is wrapped in a C# type chosen from the
 * declared Java return type. Interface results use the JNIImpl wrapper classes, so callers receive
 * Context, Name, NameParser or NamingEnumeration views of the Java objects.
 */
namespace javax.naming {
    using System;
    using Caffeine.Jni;
    
    
    public class InitialContext : java.lang.Object, Context {
        /// <summary>
        /// Java class handle shared by all instances; every handle below is looked up against it.
        /// </summary>
        private static readonly JClass clazz;
        
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        private static readonly JMethod list_mid0;
        
        private static readonly JMethod list_mid1;
        
        private static readonly JMethod close_mid2;
        
        private static readonly JMethod rebind_mid3;
        
        private static readonly JMethod rebind_mid4;
        
        private static readonly JMethod lookup_mid5;
        
        private static readonly JMethod lookup_mid6;
        
        private static readonly JMethod bind_mid7;
        
        private static readonly JMethod bind_mid8;
        
        private static readonly JMethod rename_mid9;
        
        private static readonly JMethod rename_mid10;
        
        private static readonly JMethod unbind_mid11;
        
        private static readonly JMethod unbind_mid12;
        
        private static readonly JMethod addToEnvironment_mid13;
        
        private static readonly JMethod composeName_mid14;
        
        private static readonly JMethod composeName_mid15;
        
        private static readonly JMethod createSubcontext_mid16;
        
        private static readonly JMethod createSubcontext_mid17;
        
        private static readonly JMethod destroySubcontext_mid18;
        
        private static readonly JMethod destroySubcontext_mid19;
        
        private static readonly JMethod getEnvironment_mid20;
        
        private static readonly JMethod getNameInNamespace_mid21;
        
        private static readonly JMethod getNameParser_mid22;
        
        private static readonly JMethod getNameParser_mid23;
        
        private static readonly JMethod listBindings_mid24;
        
        private static readonly JMethod listBindings_mid25;
        
        private static readonly JMethod lookupLink_mid26;
        
        private static readonly JMethod lookupLink_mid27;
        
        private static readonly JMethod removeFromEnvironment_mid28;
        
        private static readonly JMethod doLookup_mid29;
        
        private static readonly JMethod doLookup_mid30;
        
        /// <summary>
        /// Runs before any constructor or static member of this type is used, so doLookup works
        /// without creating an instance. Each name and descriptor pair must match a Java method
        /// exactly. For example, the two lookup overloads differ only in Ljava/lang/String; versus
        /// Ljavax/naming/Name;, so each gets a separate handle.
        /// </summary>
        static InitialContext() {
            clazz = JClass.ForName("javax/naming/InitialContext");
            ctor0 = clazz.GetConstructor("(Ljava/util/Hashtable;)V");
            ctor1 = clazz.GetConstructor("()V");
            list_mid0 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            list_mid1 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            close_mid2 = clazz.GetMethod("close", "()V");
            rebind_mid3 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            rebind_mid4 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            lookup_mid5 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
            lookup_mid6 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            bind_mid7 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            bind_mid8 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            rename_mid9 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
            rename_mid10 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
            unbind_mid11 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
            unbind_mid12 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
            addToEnvironment_mid13 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
            composeName_mid14 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            composeName_mid15 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
            createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
            createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
            destroySubcontext_mid18 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
            destroySubcontext_mid19 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
            getEnvironment_mid20 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
            getNameInNamespace_mid21 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
            getNameParser_mid22 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
            getNameParser_mid23 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
            listBindings_mid24 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            listBindings_mid25 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            lookupLink_mid26 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            lookupLink_mid27 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
            removeFromEnvironment_mid28 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
            // Uses GetStaticMethod rather than GetMethod because doLookup is static in Java; the
            // calls to these handles pass null as the receiver to match.
            doLookup_mid29 = clazz.GetStaticMethod("doLookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            doLookup_mid30 = clazz.GetStaticMethod("doLookup", "(Ljava/lang/String;)Ljava/lang/Object;");
        }
        
        /// <summary>
        /// The Hashtable wrapper is passed as the single argument of the Java
        /// (Ljava/util/Hashtable;)V constructor.
        /// </summary>
        public InitialContext(java.util.Hashtable arg0) : 
                base(ctor0, new object[] {
                        arg0}) {
        }
        
        public InitialContext() : 
                base(ctor1, new object[0]) {
        }
        
        /// <summary>
        /// Protected entry for subclasses that choose their own Java constructor handle and
        /// arguments.
        /// </summary>
        protected InitialContext(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps an existing Java object reference instead of constructing a new Java context.
        /// </summary>
        public InitialContext(JObject other) : 
                base(other) {
        }
        
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The returned reference is typed only by the Java interface, so NamingEnumerationJNIImpl
        /// wraps it to fit the C# NamingEnumeration return type.
        /// </summary>
        public virtual NamingEnumeration list(java.lang.String arg0) {
            NamingEnumeration ret = new NamingEnumerationJNIImpl(list_mid0.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual NamingEnumeration list(Name arg0) {
            NamingEnumeration ret = new NamingEnumerationJNIImpl(list_mid1.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual void close() {
            close_mid2.CallVoid(this, new object[0]);
        }
        
        /// <summary>
        /// The array follows (Ljavax/naming/Name;Ljava/lang/Object;)V, with the name first and the
        /// object second; rebind, bind and their String forms all use this order.
        /// </summary>
        public virtual void rebind(Name arg0, java.lang.Object arg1) {
            rebind_mid3.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        public virtual void rebind(java.lang.String arg0, java.lang.Object arg1) {
            rebind_mid4.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        /// <summary>
        /// The result is always wrapped as java.lang.Object, matching the declared Java return
        /// type. The C# wrapper does not reflect the bound object's actual Java class, so a caller
        /// that looks up a context still gets a plain Object wrapper.
        /// </summary>
        public virtual java.lang.Object lookup(java.lang.String arg0) {
            java.lang.Object ret = new java.lang.Object(lookup_mid5.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual java.lang.Object lookup(Name arg0) {
            java.lang.Object ret = new java.lang.Object(lookup_mid6.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual void bind(java.lang.String arg0, java.lang.Object arg1) {
            bind_mid7.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        public virtual void bind(Name arg0, java.lang.Object arg1) {
            bind_mid8.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        /// <summary>
        /// The old name goes first and the new name second, matching the (Name, Name) descriptor
        /// order.
        /// </summary>
        public virtual void rename(Name arg0, Name arg1) {
            rename_mid9.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        /// <summary>
        /// String form of rename; it uses the same argument order through a separate handle.
        /// </summary>
        public virtual void rename(java.lang.String arg0, java.lang.String arg1) {
            rename_mid10.CallVoid(this, new object[] {
                        arg0,
                        arg1});
        }
        
        /// <summary>
        /// The Name form of unbind is here and the String form follows; each sends a one-element
        /// argument array.
        /// </summary>
        public virtual void unbind(Name arg0) {
            unbind_mid11.CallVoid(this, new object[] {
                        arg0});
        }
        
        public virtual void unbind(java.lang.String arg0) {
            unbind_mid12.CallVoid(this, new object[] {
                        arg0});
        }
        
        /// <summary>
        /// Returns whatever the Java call returns, wrapped as java.lang.Object; the C# side keeps
        /// no copy of the environment.
        /// </summary>
        public virtual java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1) {
            java.lang.Object ret = new java.lang.Object(addToEnvironment_mid13.CallObject(this, new object[] {
                        arg0,
                        arg1}));
            return ret;
        }
        
        /// <summary>
        /// String overload: both names go to Java as String references, and the composed result
        /// comes back as a new java.lang.String wrapper.
        /// </summary>
        public virtual java.lang.String composeName(java.lang.String arg0, java.lang.String arg1) {
            java.lang.String ret = new java.lang.String(composeName_mid14.CallObject(this, new object[] {
                        arg0,
                        arg1}));
            return ret;
        }
        
        /// <summary>
        /// The Name overload uses its own handle, and the Name it returns is wrapped in
        /// NameJNIImpl.
        /// </summary>
        public virtual Name composeName(Name arg0, Name arg1) {
            Name ret = new NameJNIImpl(composeName_mid15.CallObject(this, new object[] {
                        arg0,
                        arg1}));
            return ret;
        }
        
        /// <summary>
        /// The new subcontext comes back as a Java Context reference and is wrapped in
        /// ContextJNIImpl rather than InitialContext, because the declared return type is the
        /// interface.
        /// </summary>
        public virtual Context createSubcontext(java.lang.String arg0) {
            Context ret = new ContextJNIImpl(createSubcontext_mid16.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual Context createSubcontext(Name arg0) {
            Context ret = new ContextJNIImpl(createSubcontext_mid17.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual void destroySubcontext(java.lang.String arg0) {
            destroySubcontext_mid18.CallVoid(this, new object[] {
                        arg0});
        }
        
        public virtual void destroySubcontext(Name arg0) {
            destroySubcontext_mid19.CallVoid(this, new object[] {
                        arg0});
        }
        
        /// <summary>
        /// Each call builds a new C# Hashtable wrapper around the reference Java returns.
        /// </summary>
        public virtual java.util.Hashtable getEnvironment() {
            java.util.Hashtable ret = new java.util.Hashtable(getEnvironment_mid20.CallObject(this, new object[0]));
            return ret;
        }
        
        public virtual java.lang.String getNameInNamespace() {
            java.lang.String ret = new java.lang.String(getNameInNamespace_mid21.CallObject(this, new object[0]));
            return ret;
        }
        
        /// <summary>
        /// Both getNameParser overloads wrap the result in NameParserJNIImpl; they differ only in
        /// how the name argument is typed.
        /// </summary>
        public virtual NameParser getNameParser(java.lang.String arg0) {
            NameParser ret = new NameParserJNIImpl(getNameParser_mid22.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual NameParser getNameParser(Name arg0) {
            NameParser ret = new NameParserJNIImpl(getNameParser_mid23.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        /// <summary>
        /// The listBindings handles are numbered with the Name form first and the String form
        /// second, the reverse of list. The descriptor, not the numbering, decides which Java
        /// overload runs.
        /// </summary>
        public virtual NamingEnumeration listBindings(Name arg0) {
            NamingEnumeration ret = new NamingEnumerationJNIImpl(listBindings_mid24.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual NamingEnumeration listBindings(java.lang.String arg0) {
            NamingEnumeration ret = new NamingEnumerationJNIImpl(listBindings_mid25.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        /// <summary>
        /// Same shape as lookup: one name goes in, and the result is wrapped as java.lang.Object.
        /// </summary>
        public virtual java.lang.Object lookupLink(Name arg0) {
            java.lang.Object ret = new java.lang.Object(lookupLink_mid26.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        public virtual java.lang.Object lookupLink(java.lang.String arg0) {
            java.lang.Object ret = new java.lang.Object(lookupLink_mid27.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        /// <summary>
        /// Takes only the property name; the Java return value comes back wrapped as
        /// java.lang.Object.
        /// </summary>
        public virtual java.lang.Object removeFromEnvironment(java.lang.String arg0) {
            java.lang.Object ret = new java.lang.Object(removeFromEnvironment_mid28.CallObject(this, new object[] {
                        arg0}));
            return ret;
        }
        
        /// <summary>
        /// The receiver is null because doLookup_mid29 came from GetStaticMethod, and no C#
        /// InitialContext instance is created.
        /// </summary>
        public static java.lang.Object doLookup(Name arg0) {
            java.lang.Object ret = new java.lang.Object(doLookup_mid29.CallObject(null, new object[] {
                        arg0}));
            return ret;
        }
        
        /// <summary>
        /// String form of doLookup, using the separate static handle for the (Ljava/lang/String;)
        /// descriptor.
        /// </summary>
        public static java.lang.Object doLookup(java.lang.String arg0) {
            java.lang.Object ret = new java.lang.Object(doLookup_mid30.CallObject(null, new object[] {
                        arg0}));
            return ret;
        }
    }
}
