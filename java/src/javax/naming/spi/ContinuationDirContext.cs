/*
 * Exposes a Java ContinuationDirContext to C# through a JNI layer. The static constructor loads
 * the Java class once and resolves one method handle for each Java overload, keeping each in a
 * static readonly field that all instances share. Each public method passes its arguments
 * unchanged, in descriptor order, to its own handle, called on this object. Void calls return
 * nothing, and each object result is wrapped as NamingEnumerationJNIImpl, AttributesJNIImpl or
 * DirContextJNIImpl. The class declares no instance fields, and C# runs the static constructor
 * before any member is first used, so every handle is already resolved when a wrapper method runs.
 */
namespace javax.naming.spi {
    
    
    /// <summary>
    /// Internal wrapper over the Java ContinuationDirContext. Each overload forwards to its own
    /// resolved method ID, and the Java overloads are told apart only by the descriptor strings
    /// below.
    /// </summary>
    internal class ContinuationDirContext : ContinuationContext, javax.naming.directory.DirContext, Context {
        
        /// <summary>
        /// The loaded Java class. Every method handle below is resolved against it, and the static
        /// JClass property exposes it.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Handle for rebind taking a String name, an Object and Attributes.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod rebind_mid0;
        
        /// <summary>
        /// Handle for rebind taking a Name, an Object and Attributes, the Name counterpart of
        /// rebind_mid0.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod rebind_mid1;
        
        /// <summary>
        /// Handle for bind with a Name first argument. Unlike the rebind pair, the lower number
        /// here is the Name form.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod bind_mid2;
        
        /// <summary>
        /// Handle for bind with a String first argument.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod bind_mid3;
        
        /// <summary>
        /// Handle for search by String name, filter string and SearchControls.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid4;
        
        /// <summary>
        /// Handle for search by Name, matching Attributes and a String[] of attribute ids.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid5;
        
        /// <summary>
        /// String-name counterpart of search_mid5.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid6;
        
        /// <summary>
        /// Handle for search by String name and matching Attributes, with no ids array.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid7;
        
        /// <summary>
        /// Name counterpart of search_mid7.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid8;
        
        /// <summary>
        /// Handle for search by Name, filter string and SearchControls, the Name counterpart of
        /// search_mid4.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid9;
        
        /// <summary>
        /// Handle for search by String name, filter, Object[] filter arguments and SearchControls.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid10;
        
        /// <summary>
        /// Name counterpart of search_mid10.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod search_mid11;
        
        /// <summary>
        /// Handle for getAttributes by String name with a String[] of attribute ids.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttributes_mid12;
        
        /// <summary>
        /// Handle for getAttributes by String name alone.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttributes_mid13;
        
        /// <summary>
        /// Handle for getAttributes by Name alone.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttributes_mid14;
        
        /// <summary>
        /// Handle for getAttributes by Name with a String[] of attribute ids.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getAttributes_mid15;
        
        /// <summary>
        /// Handle for createSubcontext by String name with Attributes.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod createSubcontext_mid16;
        
        /// <summary>
        /// Handle for createSubcontext by Name with Attributes.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod createSubcontext_mid17;
        
        /// <summary>
        /// getSchema handles put the Name form first (mid18), the reverse of
        /// getSchemaClassDefinition (mid20 is the String form).
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getSchema_mid18;
        
        private static readonly Caffeine.Jni.JMethod getSchema_mid19;
        
        /// <summary>
        /// Handle for getSchemaClassDefinition by String name. Its Name counterpart is mid21.
        /// </summary>
        private static readonly Caffeine.Jni.JMethod getSchemaClassDefinition_mid20;
        
        private static readonly Caffeine.Jni.JMethod getSchemaClassDefinition_mid21;
        
        /// <summary>
        /// The four modifyAttributes handles cross two choices: String or Name, and int code with
        /// Attributes or ModificationItem[].
        /// </summary>
        private static readonly Caffeine.Jni.JMethod modifyAttributes_mid22;
        
        private static readonly Caffeine.Jni.JMethod modifyAttributes_mid23;
        
        private static readonly Caffeine.Jni.JMethod modifyAttributes_mid24;
        
        private static readonly Caffeine.Jni.JMethod modifyAttributes_mid25;
        
        /// <summary>
        /// Field numbering does not follow Name/String order: rebind_mid0 takes a String but
        /// bind_mid2 takes a Name. Pairing a wrapper with the wrong field silently calls a
        /// different Java overload, so check the descriptor whenever a field or method is moved.
        /// </summary>
        static ContinuationDirContext() {
            // clazz must be set before any GetMethod call below uses it.
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/spi/ContinuationDirContext");
            // A JNI descriptor lists parameter types in order, then the return type, and V means
            // void. The C# wrapper must pass its arguments in this same order: name, object,
            // attributes.
            rebind_mid0 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            rebind_mid1 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            bind_mid2 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            bind_mid3 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            // The search overloads come in three shapes: a filter string with SearchControls
            // (mid4, mid9), matching Attributes with or without a String[] of attribute ids (mid5
            // to mid8), and a filter string with Object[] filter arguments plus SearchControls
            // (mid10, mid11).
            search_mid4 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            // Same parameter shapes as search_mid6 except the first type. Name versus String is
            // the only thing that separates the two.
            search_mid5 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            search_mid6 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
            search_mid7 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
            search_mid8 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
            search_mid9 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            // [Ljava/lang/Object; is the JNI form of Object[], so the filter arguments travel as
            // one array argument before the SearchControls.
            search_mid10 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            search_mid11 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
            // The String[] forms pass the requested attribute ids along; the single-argument forms
            // send none.
            getAttributes_mid12 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            // Differs from getAttributes_mid14 only in the String versus Name parameter type.
            getAttributes_mid13 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            getAttributes_mid14 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;)Ljavax/naming/directory/Attributes;");
            getAttributes_mid15 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
            createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
            createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
            // Return type DirContext, so the wrapper methods for these handles wrap the result as
            // DirContextJNIImpl.
            getSchema_mid18 = clazz.GetMethod("getSchema", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
            getSchema_mid19 = clazz.GetMethod("getSchema", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
            getSchemaClassDefinition_mid20 = clazz.GetMethod("getSchemaClassDefinition", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
            getSchemaClassDefinition_mid21 = clazz.GetMethod("getSchemaClassDefinition", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
            // The int forms take an operation code with an Attributes set; the array forms take
            // ModificationItem[].
            modifyAttributes_mid22 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;ILjavax/naming/directory/Attributes;)V");
            modifyAttributes_mid23 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;[Ljavax/naming/directory/ModificationItem;)V");
            modifyAttributes_mid24 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;ILjavax/naming/directory/Attributes;)V");
            modifyAttributes_mid25 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;[Ljavax/naming/directory/ModificationItem;)V");
        }
        
        /// <summary>
        /// For subclasses that supply their own resolved constructor. This class resolves no
        /// constructor itself, so it never creates a new Java instance directly.
        /// </summary>
        protected ContinuationDirContext(Caffeine.Jni.JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// The only public constructor: it wraps an existing Java object reference.
        /// </summary>
        public ContinuationDirContext(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Static, so reading it triggers the static constructor if it has not run yet. It returns
        /// the same class handle that every method handle was resolved from.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// String-name rebind through rebind_mid0. The three arguments go over in descriptor order.
        /// </summary>
        public virtual void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2) {
            rebind_mid0.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Name-name rebind through rebind_mid1, the lower-numbered String form's counterpart.
        /// </summary>
        public virtual void rebind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2) {
            rebind_mid1.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Here the Name overload uses mid2 and the String overload uses mid3, the reverse of the
        /// rebind pair.
        /// </summary>
        public virtual void bind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2) {
            // Arguments keep descriptor order (Name, Object, Attributes) when passed to bind_mid2.
            bind_mid2.CallVoid(this, arg0, arg1, arg2);
        }
        
        public virtual void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2) {
            // String-name bind through bind_mid3.
            bind_mid3.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// String name, filter string and SearchControls, resolved as search_mid4.
        /// </summary>
        public virtual NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2) {
            // CallObject hands back the raw Java reference as a JObject before any wrapping.
            Caffeine.Jni.JObject temp = search_mid4.CallObject(this, arg0, arg1, arg2);
            // The returned Java reference is wrapped in NamingEnumerationJNIImpl without any type
            // check in this method. Every search overload below does the same.
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(temp);
            // Returned through the NamingEnumeration interface type, not the concrete wrapper
            // type.
            return result;
        }
        
        /// <summary>
        /// Name with matching Attributes and a String[] of attribute ids to return, through
        /// search_mid5.
        /// </summary>
        public virtual NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid5.CallObject(this, arg0, arg1, arg2));
            return result;
        }
        
        /// <summary>
        /// String-name form of the overload above, through search_mid6.
        /// </summary>
        public virtual NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid6.CallObject(this, arg0, arg1, arg2));
            return result;
        }
        
        /// <summary>
        /// No ids array here, so only two arguments are passed, matching the two-parameter
        /// descriptor of search_mid7.
        /// </summary>
        public virtual NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid7.CallObject(this, arg0, arg1));
            return result;
        }
        
        /// <summary>
        /// Name form of the two-argument Attributes search, through search_mid8.
        /// </summary>
        public virtual NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid8.CallObject(this, arg0, arg1));
            return result;
        }
        
        /// <summary>
        /// Name counterpart of the filter-plus-SearchControls search, through search_mid9.
        /// </summary>
        public virtual NamingEnumeration search(Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid9.CallObject(this, arg0, arg1, arg2));
            return result;
        }
        
        /// <summary>
        /// Four arguments through search_mid10. The Object[] filter arguments go over as a single
        /// array argument.
        /// </summary>
        public virtual NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid10.CallObject(this, arg0, arg1, arg2, arg3));
            return result;
        }
        
        /// <summary>
        /// Name counterpart of the filter-arguments search, through search_mid11.
        /// </summary>
        public virtual NamingEnumeration search(Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3) {
            javax.naming.NamingEnumerationJNIImpl result = new javax.naming.NamingEnumerationJNIImpl(search_mid11.CallObject(this, arg0, arg1, arg2, arg3));
            return result;
        }
        
        /// <summary>
        /// String name plus a String[] of attribute ids, through getAttributes_mid12.
        /// </summary>
        public virtual javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1) {
            // Raw Java reference returned by the call, wrapped on the next lines.
            Caffeine.Jni.JObject temp = getAttributes_mid12.CallObject(this, arg0, arg1);
            // The result is wrapped in AttributesJNIImpl without checking its Java type here.
            javax.naming.directory.AttributesJNIImpl result = new javax.naming.directory.AttributesJNIImpl(temp);
            return result;
        }
        
        /// <summary>
        /// String name only, so no ids array is sent (getAttributes_mid13).
        /// </summary>
        public virtual javax.naming.directory.Attributes getAttributes(java.lang.String arg0) {
            javax.naming.directory.AttributesJNIImpl result = new javax.naming.directory.AttributesJNIImpl(getAttributes_mid13.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// Name only, through getAttributes_mid14. The result is wrapped the same way as the String
        /// forms.
        /// </summary>
        public virtual javax.naming.directory.Attributes getAttributes(Name arg0) {
            javax.naming.directory.AttributesJNIImpl result = new javax.naming.directory.AttributesJNIImpl(getAttributes_mid14.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// Name plus a String[] of attribute ids, through getAttributes_mid15.
        /// </summary>
        public virtual javax.naming.directory.Attributes getAttributes(Name arg0, java.lang.String[] arg1) {
            javax.naming.directory.AttributesJNIImpl result = new javax.naming.directory.AttributesJNIImpl(getAttributes_mid15.CallObject(this, arg0, arg1));
            return result;
        }
        
        /// <summary>
        /// String name with Attributes for the new context, through createSubcontext_mid16.
        /// </summary>
        public virtual javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1) {
            Caffeine.Jni.JObject temp = createSubcontext_mid16.CallObject(this, arg0, arg1);
            // Wrapped as DirContextJNIImpl, so callers see only the DirContext interface, not a
            // ContinuationDirContext.
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(temp);
            return result;
        }
        
        /// <summary>
        /// Name counterpart, through createSubcontext_mid17. Its result is wrapped the same way as
        /// the String form.
        /// </summary>
        public virtual javax.naming.directory.DirContext createSubcontext(Name arg0, javax.naming.directory.Attributes arg1) {
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(createSubcontext_mid17.CallObject(this, arg0, arg1));
            return result;
        }
        
        /// <summary>
        /// Name form, through getSchema_mid18. The result is wrapped as DirContextJNIImpl like
        /// createSubcontext.
        /// </summary>
        public virtual javax.naming.directory.DirContext getSchema(Name arg0) {
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(getSchema_mid18.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// String form, through getSchema_mid19.
        /// </summary>
        public virtual javax.naming.directory.DirContext getSchema(java.lang.String arg0) {
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(getSchema_mid19.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// String form, through getSchemaClassDefinition_mid20. The numbering here is the reverse
        /// of the getSchema pair.
        /// </summary>
        public virtual javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0) {
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid20.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// Name form, through getSchemaClassDefinition_mid21.
        /// </summary>
        public virtual javax.naming.directory.DirContext getSchemaClassDefinition(Name arg0) {
            javax.naming.directory.DirContextJNIImpl result = new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid21.CallObject(this, arg0));
            return result;
        }
        
        /// <summary>
        /// arg1 is passed through unchanged as the Java int. Its allowed values are defined by the
        /// Java DirContext, not checked here.
        /// </summary>
        public virtual void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2) {
            // Passes the String name, the raw int code and the Attributes in descriptor order to
            // modifyAttributes_mid22.
            modifyAttributes_mid22.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// The array goes over as one argument, matching the ModificationItem[] in the descriptor.
        /// </summary>
        public virtual void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1) {
            modifyAttributes_mid23.CallVoid(this, arg0, arg1);
        }
        
        /// <summary>
        /// Name counterpart of the int-code form, through modifyAttributes_mid24. The int is passed
        /// unchanged here too.
        /// </summary>
        public virtual void modifyAttributes(Name arg0, int arg1, javax.naming.directory.Attributes arg2) {
            modifyAttributes_mid24.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Name counterpart of the ModificationItem[] form, through modifyAttributes_mid25. The
        /// array goes over as one argument.
        /// </summary>
        public virtual void modifyAttributes(Name arg0, javax.naming.directory.ModificationItem[] arg1) {
            modifyAttributes_mid25.CallVoid(this, arg0, arg1);
        }
    }
}
