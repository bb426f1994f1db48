/*
 * Exposes a Java directory context to C# through the Caffeine.Jni bridge by forwarding each call
 * to a live Java object. The static constructor first resolves the Java interface
 * javax/naming/directory/DirContext and then looks up one method handle per Java overload. Those
 * handles are kept in static readonly fields that every instance shares. An instance only holds
 * the JObject handle given to its constructor. Each method passes that handle as the receiver,
 * along with its arguments, to the matching cached handle. Results that are objects come back as
 * JObject and are wrapped in a new C# proxy of the declared return type.
 */
namespace javax.naming.directory
{
    using Caffeine.Jni;

    /// <summary>
    /// Sealed proxy that inherits java.lang.Object for the underlying handle and implements the C#
    /// DirContext interface by delegating every member to Java.
    /// </summary>
    public sealed class DirContextJNIImpl : java.lang.Object, javax.naming.directory.DirContext
    {
        /// <summary>
        /// Java-side handle for the DirContext interface, resolved once in the static constructor;
        /// every GetMethod call below is made on it, and the JClass property hands it out.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Set to 1, 2 and 3 in the static constructor, the same values as the same-named constants
        /// on the Java interface; they are meant as the int operation argument of the
        /// modifyAttributes overloads that take an int, which forward the int unchanged without
        /// checking it against these values.
        /// </summary>
        public static readonly int ADD_ATTRIBUTE;
        public static readonly int REPLACE_ATTRIBUTE;
        public static readonly int REMOVE_ATTRIBUTE;

        /// <summary>
        /// One cached Java method handle per overload; the numeric suffix is only a running index,
        /// so the JNI descriptor passed to GetMethod in the static constructor is what tells which
        /// overload a field targets; String and Name variants do not come in a fixed order (mid0 is
        /// String, mid1 is Name, but mid2 is Name, mid3 is String).
        /// </summary>
        private static readonly JMethod rebind_mid0;
        private static readonly JMethod rebind_mid1;
        private static readonly JMethod bind_mid2;
        private static readonly JMethod bind_mid3;
        private static readonly JMethod search_mid4;
        private static readonly JMethod search_mid5;
        private static readonly JMethod search_mid6;
        private static readonly JMethod search_mid7;
        private static readonly JMethod search_mid8;
        private static readonly JMethod search_mid9;
        private static readonly JMethod search_mid10;
        private static readonly JMethod search_mid11;
        private static readonly JMethod getAttributes_mid12;
        private static readonly JMethod getAttributes_mid13;
        private static readonly JMethod getAttributes_mid14;
        private static readonly JMethod getAttributes_mid15;
        private static readonly JMethod createSubcontext_mid16;
        private static readonly JMethod createSubcontext_mid17;
        private static readonly JMethod getSchema_mid18;
        private static readonly JMethod getSchema_mid19;
        private static readonly JMethod getSchemaClassDefinition_mid20;
        private static readonly JMethod getSchemaClassDefinition_mid21;
        private static readonly JMethod modifyAttributes_mid22;
        private static readonly JMethod modifyAttributes_mid23;
        private static readonly JMethod modifyAttributes_mid24;
        private static readonly JMethod modifyAttributes_mid25;
        private static readonly JMethod list_mid26;
        private static readonly JMethod list_mid27;
        private static readonly JMethod close_mid28;
        private static readonly JMethod rebind_mid29;
        private static readonly JMethod rebind_mid30;
        private static readonly JMethod lookup_mid31;
        private static readonly JMethod lookup_mid32;
        private static readonly JMethod bind_mid33;
        private static readonly JMethod bind_mid34;
        private static readonly JMethod rename_mid35;
        private static readonly JMethod rename_mid36;
        private static readonly JMethod unbind_mid37;
        private static readonly JMethod unbind_mid38;
        private static readonly JMethod addToEnvironment_mid39;
        private static readonly JMethod composeName_mid40;
        private static readonly JMethod composeName_mid41;
        private static readonly JMethod createSubcontext_mid42;
        private static readonly JMethod createSubcontext_mid43;
        private static readonly JMethod destroySubcontext_mid44;
        private static readonly JMethod destroySubcontext_mid45;
        private static readonly JMethod getEnvironment_mid46;
        private static readonly JMethod getNameInNamespace_mid47;
        private static readonly JMethod getNameParser_mid48;
        private static readonly JMethod getNameParser_mid49;
        private static readonly JMethod listBindings_mid50;
        private static readonly JMethod listBindings_mid51;
        private static readonly JMethod lookupLink_mid52;
        private static readonly JMethod lookupLink_mid53;
        private static readonly JMethod removeFromEnvironment_mid54;

        /// <summary>
        /// Runs once before the first use of the type; the three constants are assigned first,
        /// clazz must be resolved before any GetMethod call because each lookup is made on it, and
        /// all fields are readonly so nothing changes them afterwards.
        /// </summary>
        static DirContextJNIImpl()
        {
            ADD_ATTRIBUTE = 1;
            REPLACE_ATTRIBUTE = 2;
            REMOVE_ATTRIBUTE = 3;
            // Uses the JNI internal form of the class name, with slashes instead of dots; the
            // methods are looked up on the interface rather than on a concrete class, so any Java
            // object implementing DirContext can serve as the receiver.
            clazz = JClass.ForName("javax/naming/directory/DirContext");
            rebind_mid0 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            rebind_mid1 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            bind_mid2 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            bind_mid3 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            // The trailing [Ljava/lang/String; is a String array parameter, the attribute ids
            // argument of this search overload; every search variant returns a NamingEnumeration.
            search_mid4 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            search_mid5 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            // Filter-based search overload: a String filter, an Object array of filter arguments
            // and a SearchControls, with the name given as a String.
            search_mid6 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            search_mid7 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            search_mid8 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            search_mid9 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
            search_mid10 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
            search_mid11 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            getAttributes_mid12 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;)Ljavax/naming/directory/Attributes;");
            getAttributes_mid13 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            getAttributes_mid14 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            getAttributes_mid15 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
            createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
            getSchema_mid18 = clazz.GetMethod("getSchema", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
            getSchema_mid19 = clazz.GetMethod("getSchema", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
            getSchemaClassDefinition_mid20 = clazz.GetMethod("getSchemaClassDefinition", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
            getSchemaClassDefinition_mid21 = clazz.GetMethod("getSchemaClassDefinition", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
            modifyAttributes_mid22 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;[Ljavax/naming/directory/ModificationItem;)V");
            modifyAttributes_mid23 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;ILjavax/naming/directory/Attributes;)V");
            modifyAttributes_mid24 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;ILjavax/naming/directory/Attributes;)V");
            modifyAttributes_mid25 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;[Ljavax/naming/directory/ModificationItem;)V");
            list_mid26 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            list_mid27 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            // close takes no arguments and returns void, so its descriptor is ()V.
            close_mid28 = clazz.GetMethod("close", "()V");
            rebind_mid29 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            rebind_mid30 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            lookup_mid31 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            lookup_mid32 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
            bind_mid33 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
            bind_mid34 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
            rename_mid35 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
            rename_mid36 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
            unbind_mid37 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
            unbind_mid38 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
            addToEnvironment_mid39 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
            composeName_mid40 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
            composeName_mid41 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
            createSubcontext_mid42 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
            createSubcontext_mid43 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
            destroySubcontext_mid44 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
            destroySubcontext_mid45 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
            // getEnvironment returns java/util/Hashtable, a concrete class rather than an
            // interface, so its wrapper uses the java.util.Hashtable proxy directly.
            getEnvironment_mid46 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
            getNameInNamespace_mid47 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
            getNameParser_mid48 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
            getNameParser_mid49 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
            listBindings_mid50 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
            listBindings_mid51 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            lookupLink_mid52 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
            lookupLink_mid53 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
            removeFromEnvironment_mid54 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
        }

        /// <summary>
        /// Adopts an existing Java object handle; nothing here checks that the object really
        /// implements DirContext, so a wrong handle only shows up when one of the cached methods is
        /// called on it.
        /// </summary>
        public DirContextJNIImpl(JObject other) : base(other)
        {

        }

        /// <summary>
        /// Gives callers the resolved interface class, the same handle used to look up every method
        /// ID.
        /// </summary>
        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Void calls go through CallVoid with this as the receiver and the arguments in descriptor
        /// order; the order must match the descriptor, because the call is dispatched by the cached
        /// handle and not by the C# overload.
        /// </summary>
        public void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            rebind_mid0.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Name variant of the call above; it uses rebind_mid1, whose descriptor starts with
        /// Ljavax/naming/Name;.
        /// </summary>
        public void rebind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            rebind_mid1.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// Binds with attributes; bind_mid2 takes a Name, whereas the String overload below uses
        /// bind_mid3.
        /// </summary>
        public void bind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            bind_mid2.CallVoid(this, arg0, arg1, arg2);
        }

        public void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            bind_mid3.CallVoid(this, arg0, arg1, arg2);
        }

        /// <summary>
        /// CallObject returns the Java result as a JObject, which goes straight into a new
        /// NamingEnumerationJNIImpl; no null check happens here, and each call yields a fresh
        /// proxy.
        /// </summary>
        public javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid4.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// String-name counterpart of the call above, forwarding the attribute ids array as the
        /// third argument.
        /// </summary>
        public javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid5.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Forwards the filter string, the filter argument array and the controls in that order,
        /// matching the search_mid6 descriptor.
        /// </summary>
        public javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid6.CallObject(this, arg0, arg1, arg2, arg3));
        }

        public javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid7.CallObject(this, arg0, arg1, arg2, arg3));
        }

        /// <summary>
        /// Filter search without filter arguments; search_mid8 takes the name as a String, while
        /// search_mid11 below takes a Name.
        /// </summary>
        public javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid8.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Two-argument attribute search with no attribute ids array; search_mid9 is the Name form
        /// and search_mid10 the String form.
        /// </summary>
        public javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid9.CallObject(this, arg0, arg1));
        }

        public javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid10.CallObject(this, arg0, arg1));
        }

        public javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
        {
            return new javax.naming.NamingEnumerationJNIImpl(search_mid11.CallObject(this, arg0, arg1, arg2));
        }

        /// <summary>
        /// Wraps the returned Java Attributes object in an AttributesJNIImpl proxy, so later calls
        /// on the result also go through JNI.
        /// </summary>
        public javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0)
        {
            return new javax.naming.directory.AttributesJNIImpl(getAttributes_mid12.CallObject(this, arg0));
        }

        /// <summary>
        /// Passes the String name and the array of attribute ids in descriptor order.
        /// </summary>
        public javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1)
        {
            return new javax.naming.directory.AttributesJNIImpl(getAttributes_mid13.CallObject(this, arg0, arg1));
        }

        public javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0, java.lang.String[] arg1)
        {
            return new javax.naming.directory.AttributesJNIImpl(getAttributes_mid14.CallObject(this, arg0, arg1));
        }

        public javax.naming.directory.Attributes getAttributes(java.lang.String arg0)
        {
            return new javax.naming.directory.AttributesJNIImpl(getAttributes_mid15.CallObject(this, arg0));
        }

        /// <summary>
        /// The new subcontext is wrapped in this same class, so it shares the static method handles
        /// resolved for clazz.
        /// </summary>
        public javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1)
        {
            return new javax.naming.directory.DirContextJNIImpl(createSubcontext_mid16.CallObject(this, arg0, arg1));
        }

        public javax.naming.directory.DirContext createSubcontext(javax.naming.Name arg0, javax.naming.directory.Attributes arg1)
        {
            return new javax.naming.directory.DirContextJNIImpl(createSubcontext_mid17.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Returns the schema as a DirContext and wraps it in this class as well.
        /// </summary>
        public javax.naming.directory.DirContext getSchema(javax.naming.Name arg0)
        {
            return new javax.naming.directory.DirContextJNIImpl(getSchema_mid18.CallObject(this, arg0));
        }

        public javax.naming.directory.DirContext getSchema(java.lang.String arg0)
        {
            return new javax.naming.directory.DirContextJNIImpl(getSchema_mid19.CallObject(this, arg0));
        }

        /// <summary>
        /// Same wrapping as getSchema, but through the getSchemaClassDefinition handles.
        /// </summary>
        public javax.naming.directory.DirContext getSchemaClassDefinition(javax.naming.Name arg0)
        {
            return new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid20.CallObject(this, arg0));
        }

        public javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0)
        {
            return new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid21.CallObject(this, arg0));
        }

        /// <summary>
        /// Batch form: the ModificationItem array goes through as one argument, with the name
        /// first.
        /// </summary>
        public void modifyAttributes(javax.naming.Name arg0, javax.naming.directory.ModificationItem[] arg1)
        {
            modifyAttributes_mid22.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The int is passed through unchanged as the operation code; modifyAttributes_mid24 below
        /// is the same call for a String name.
        /// </summary>
        public void modifyAttributes(javax.naming.Name arg0, int arg1, javax.naming.directory.Attributes arg2)
        {
            modifyAttributes_mid23.CallVoid(this, arg0, arg1, arg2);
        }

        public void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2)
        {
            modifyAttributes_mid24.CallVoid(this, arg0, arg1, arg2);
        }

        public void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1)
        {
            modifyAttributes_mid25.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Wraps the listing result in a NamingEnumerationJNIImpl, like search and listBindings.
        /// </summary>
        public javax.naming.NamingEnumeration list(java.lang.String arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(list_mid26.CallObject(this, arg0));
        }

        public javax.naming.NamingEnumeration list(javax.naming.Name arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(list_mid27.CallObject(this, arg0));
        }

        /// <summary>
        /// Forwards close to the Java object; this class keeps no state of its own to release.
        /// </summary>
        public void close()
        {
            close_mid28.CallVoid(this);
        }

        /// <summary>
        /// Two-argument rebind without attributes; rebind_mid29 is the Name form and rebind_mid30
        /// the String form.
        /// </summary>
        public void rebind(javax.naming.Name arg0, java.lang.Object arg1)
        {
            rebind_mid29.CallVoid(this, arg0, arg1);
        }

        public void rebind(java.lang.String arg0, java.lang.Object arg1)
        {
            rebind_mid30.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// The result is wrapped as the base java.lang.Object proxy whatever its Java runtime
        /// class, so a caller that needs a specific type must wrap the handle again in the right
        /// proxy.
        /// </summary>
        public java.lang.Object lookup(javax.naming.Name arg0)
        {
            return new java.lang.Object(lookup_mid31.CallObject(this, arg0));
        }

        public java.lang.Object lookup(java.lang.String arg0)
        {
            return new java.lang.Object(lookup_mid32.CallObject(this, arg0));
        }

        /// <summary>
        /// Plain bind with no attributes; bind_mid33 takes a String, while bind_mid34 below takes a
        /// Name.
        /// </summary>
        public void bind(java.lang.String arg0, java.lang.Object arg1)
        {
            bind_mid33.CallVoid(this, arg0, arg1);
        }

        public void bind(javax.naming.Name arg0, java.lang.Object arg1)
        {
            bind_mid34.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// Passes the old name first and the new name second, as both rename descriptors expect.
        /// </summary>
        public void rename(java.lang.String arg0, java.lang.String arg1)
        {
            rename_mid35.CallVoid(this, arg0, arg1);
        }

        public void rename(javax.naming.Name arg0, javax.naming.Name arg1)
        {
            rename_mid36.CallVoid(this, arg0, arg1);
        }

        /// <summary>
        /// unbind_mid37 is the Name form and unbind_mid38 the String form.
        /// </summary>
        public void unbind(javax.naming.Name arg0)
        {
            unbind_mid37.CallVoid(this, arg0);
        }

        public void unbind(java.lang.String arg0)
        {
            unbind_mid38.CallVoid(this, arg0);
        }

        /// <summary>
        /// Forwards the key and value and wraps whatever Java returns as a plain java.lang.Object
        /// proxy.
        /// </summary>
        public java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1)
        {
            return new java.lang.Object(addToEnvironment_mid39.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Name composition is wrapped in NameJNIImpl, while the String overload below is wrapped
        /// in the java.lang.String proxy.
        /// </summary>
        public javax.naming.Name composeName(javax.naming.Name arg0, javax.naming.Name arg1)
        {
            return new javax.naming.NameJNIImpl(composeName_mid40.CallObject(this, arg0, arg1));
        }

        public java.lang.String composeName(java.lang.String arg0, java.lang.String arg1)
        {
            return new java.lang.String(composeName_mid41.CallObject(this, arg0, arg1));
        }

        /// <summary>
        /// Uses the descriptor that returns Context, so the result becomes a ContextJNIImpl rather
        /// than a DirContextJNIImpl.
        /// </summary>
        public javax.naming.Context createSubcontext(javax.naming.Name arg0)
        {
            return new javax.naming.ContextJNIImpl(createSubcontext_mid42.CallObject(this, arg0));
        }

        public javax.naming.Context createSubcontext(java.lang.String arg0)
        {
            return new javax.naming.ContextJNIImpl(createSubcontext_mid43.CallObject(this, arg0));
        }

        /// <summary>
        /// destroySubcontext_mid44 is the String form and destroySubcontext_mid45 the Name form.
        /// </summary>
        public void destroySubcontext(java.lang.String arg0)
        {
            destroySubcontext_mid44.CallVoid(this, arg0);
        }

        public void destroySubcontext(javax.naming.Name arg0)
        {
            destroySubcontext_mid45.CallVoid(this, arg0);
        }

        /// <summary>
        /// Wraps the returned Java Hashtable in the C# java.util.Hashtable proxy.
        /// </summary>
        public java.util.Hashtable getEnvironment()
        {
            return new java.util.Hashtable(getEnvironment_mid46.CallObject(this));
        }

        /// <summary>
        /// Takes no arguments and wraps the returned Java string in the java.lang.String proxy.
        /// </summary>
        public java.lang.String getNameInNamespace()
        {
            return new java.lang.String(getNameInNamespace_mid47.CallObject(this));
        }

        /// <summary>
        /// Wraps the returned parser in NameParserJNIImpl; the Name overload below does the same
        /// through getNameParser_mid49.
        /// </summary>
        public javax.naming.NameParser getNameParser(java.lang.String arg0)
        {
            return new javax.naming.NameParserJNIImpl(getNameParser_mid48.CallObject(this, arg0));
        }

        public javax.naming.NameParser getNameParser(javax.naming.Name arg0)
        {
            return new javax.naming.NameParserJNIImpl(getNameParser_mid49.CallObject(this, arg0));
        }

        /// <summary>
        /// Same enumeration wrapping as list, but through the listBindings handles: mid50 for a
        /// Name, mid51 for a String.
        /// </summary>
        public javax.naming.NamingEnumeration listBindings(javax.naming.Name arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(listBindings_mid50.CallObject(this, arg0));
        }

        public javax.naming.NamingEnumeration listBindings(java.lang.String arg0)
        {
            return new javax.naming.NamingEnumerationJNIImpl(listBindings_mid51.CallObject(this, arg0));
        }

        /// <summary>
        /// Like lookup, the result is typed only as the base java.lang.Object proxy.
        /// </summary>
        public java.lang.Object lookupLink(java.lang.String arg0)
        {
            return new java.lang.Object(lookupLink_mid52.CallObject(this, arg0));
        }

        public java.lang.Object lookupLink(javax.naming.Name arg0)
        {
            return new java.lang.Object(lookupLink_mid53.CallObject(this, arg0));
        }

        /// <summary>
        /// Forwards the key and wraps the Java return value as a plain java.lang.Object proxy, the
        /// same as addToEnvironment.
        /// </summary>
        public java.lang.Object removeFromEnvironment(java.lang.String arg0)
        {
            return new java.lang.Object(removeFromEnvironment_mid54.CallObject(this, arg0));
        }
    }
}
