/*
 * Makes javax.naming.directory.InitialDirContext callable from C# through JNI. It adds directory
 * operations to the InitialContext wrapper it derives from: binding with attributes, searching,
 * reading and modifying attributes, creating subcontexts, and reading schema. Each Java overload
 * has its own static handle, found once by its JNI descriptor. Each C# overload calls exactly one
 * of these handles, passing this wrapper as the receiver and its arguments in the same order. Java
 * object results are wrapped in NamingEnumerationJNIImpl, AttributesJNIImpl or DirContextJNIImpl,
 * and void methods return nothing. All directory state lives in the Java object.
 */
using System;
using Caffeine.Jni;

namespace javax.naming.directory
{
    public class InitialDirContext : javax.naming.InitialContext, javax.naming.directory.DirContext, javax.naming.Context
    {
        /// <summary>
        /// All handles in this class are static initializers drawn from this class object, so they
        /// are resolved together when the type is initialized. If any lookup throws, the whole type
        /// fails with a TypeInitializationException.
        /// </summary>
        static readonly JClass clazz = JClass.ForName("javax/naming/directory/InitialDirContext");
        /// <summary>
        /// These two handles back the public constructors: one takes a Hashtable of environment
        /// properties and the other takes no arguments.
        /// </summary>
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/util/Hashtable;)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("()V");
        /// <summary>
        /// Most Java methods here come in two forms, one taking the name as a Name and one as a
        /// String. Each form is a separate handle, and the C# overload whose parameter types match
        /// picks the right one.
        /// </summary>
        static readonly JMethod rebind_mid0 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
        static readonly JMethod rebind_mid1 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
        static readonly JMethod bind_mid2 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
        static readonly JMethod bind_mid3 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
        /// <summary>
        /// Eight search handles cover the Java overloads. Some search by matching Attributes,
        /// optionally with a String[] of attribute IDs to return. Others search by a filter String,
        /// optionally with an Object[] of filter arguments, and these always take SearchControls.
        /// Each kind exists in both Name and String forms.
        /// </summary>
        static readonly JMethod search_mid4 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid5 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid6 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid7 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid8 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid9 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid10 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod search_mid11 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
        static readonly JMethod getAttributes_mid12 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
        static readonly JMethod getAttributes_mid13 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
        static readonly JMethod getAttributes_mid14 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
        static readonly JMethod getAttributes_mid15 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;)Ljavax/naming/directory/Attributes;");
        static readonly JMethod createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
        static readonly JMethod createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
        static readonly JMethod getSchema_mid18 = clazz.GetMethod("getSchema", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
        static readonly JMethod getSchema_mid19 = clazz.GetMethod("getSchema", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
        static readonly JMethod getSchemaClassDefinition_mid20 = clazz.GetMethod("getSchemaClassDefinition", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
        static readonly JMethod getSchemaClassDefinition_mid21 = clazz.GetMethod("getSchemaClassDefinition", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
        /// <summary>
        /// Two modifyAttributes overloads take an int operation that applies to every attribute in
        /// the Attributes argument. The other two take a ModificationItem array instead.
        /// </summary>
        static readonly JMethod modifyAttributes_mid22 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;ILjavax/naming/directory/Attributes;)V");
        static readonly JMethod modifyAttributes_mid23 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;[Ljavax/naming/directory/ModificationItem;)V");
        static readonly JMethod modifyAttributes_mid24 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;[Ljavax/naming/directory/ModificationItem;)V");
        static readonly JMethod modifyAttributes_mid25 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;ILjavax/naming/directory/Attributes;)V");

        /// <summary>
        /// The Hashtable is passed to Java as is, and the base constructor that takes a handle
        /// creates the Java object.
        /// </summary>
        public InitialDirContext(java.util.Hashtable arg0)
            : base(ctor0, arg0)
        {
        }
        
        public InitialDirContext()
            : base(ctor1)
        {
        }
        
        /// <summary>
        /// Lets derived wrappers create the Java object through a constructor handle of their own.
        /// </summary>
        protected InitialDirContext(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        
        /// <summary>
        /// Wraps an existing Java object without running any Java constructor.
        /// </summary>
        public InitialDirContext(JObject other)
            : base(other)
        {
        }
        
        /// <summary>
        /// Hides InitialContext's static JClass, so InitialDirContext.JClass returns this Java
        /// class and not the base one.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        /// <summary>
        /// The void methods pass their arguments in descriptor order and return nothing; rebind and
        /// bind differ only in which Java method they invoke.
        /// </summary>
        public virtual void rebind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            rebind_mid0.CallVoid(this, arg0, arg1, arg2);
        }
        
        public virtual void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            rebind_mid1.CallVoid(this, arg0, arg1, arg2);
        }
        
        public virtual void bind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            bind_mid2.CallVoid(this, arg0, arg1, arg2);
        }
        
        public virtual void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
        {
            bind_mid3.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// Every search overload wraps the Java enumeration it gets back in
        /// NamingEnumerationJNIImpl and returns that wrapper.
        /// </summary>
        public virtual javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1)
        {
            return new NamingEnumerationJNIImpl(search_mid4.CallObject(this, arg0, arg1));
        }
        
        /// <summary>
        /// arg2 lists the attribute IDs to return for each match and is passed to Java as a String
        /// array.
        /// </summary>
        public virtual javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
        {
            return new NamingEnumerationJNIImpl(search_mid5.CallObject(this, arg0, arg1, arg2));
        }
        
        public virtual javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1)
        {
            return new NamingEnumerationJNIImpl(search_mid6.CallObject(this, arg0, arg1));
        }
        
        /// <summary>
        /// arg1 is the filter, arg2 holds the arguments for that filter, and arg3 sets the search
        /// controls.
        /// </summary>
        public virtual javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
        {
            return new NamingEnumerationJNIImpl(search_mid7.CallObject(this, arg0, arg1, arg2, arg3));
        }
        
        public virtual javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
        {
            return new NamingEnumerationJNIImpl(search_mid8.CallObject(this, arg0, arg1, arg2, arg3));
        }
        
        public virtual javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
        {
            return new NamingEnumerationJNIImpl(search_mid9.CallObject(this, arg0, arg1, arg2));
        }
        
        public virtual javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
        {
            return new NamingEnumerationJNIImpl(search_mid10.CallObject(this, arg0, arg1, arg2));
        }
        
        public virtual javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
        {
            return new NamingEnumerationJNIImpl(search_mid11.CallObject(this, arg0, arg1, arg2));
        }
        
        /// <summary>
        /// This overload requests every attribute of the named entry. The overloads that take a
        /// String[] limit the result to the listed attribute IDs.
        /// </summary>
        public virtual javax.naming.directory.Attributes getAttributes(java.lang.String arg0)
        {
            return new AttributesJNIImpl(getAttributes_mid12.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1)
        {
            return new AttributesJNIImpl(getAttributes_mid13.CallObject(this, arg0, arg1));
        }
        
        public virtual javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0, java.lang.String[] arg1)
        {
            return new AttributesJNIImpl(getAttributes_mid14.CallObject(this, arg0, arg1));
        }
        
        public virtual javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0)
        {
            return new AttributesJNIImpl(getAttributes_mid15.CallObject(this, arg0));
        }
        
        /// <summary>
        /// The new subcontext comes back wrapped as DirContextJNIImpl, not as an InitialDirContext.
        /// </summary>
        public virtual javax.naming.directory.DirContext createSubcontext(javax.naming.Name arg0, javax.naming.directory.Attributes arg1)
        {
            return new DirContextJNIImpl(createSubcontext_mid16.CallObject(this, arg0, arg1));
        }
        
        public virtual javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1)
        {
            return new DirContextJNIImpl(createSubcontext_mid17.CallObject(this, arg0, arg1));
        }
        
        /// <summary>
        /// Schema and class-definition lookups also return DirContextJNIImpl, because their Java
        /// methods return DirContext.
        /// </summary>
        public virtual javax.naming.directory.DirContext getSchema(javax.naming.Name arg0)
        {
            return new DirContextJNIImpl(getSchema_mid18.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.DirContext getSchema(java.lang.String arg0)
        {
            return new DirContextJNIImpl(getSchema_mid19.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.DirContext getSchemaClassDefinition(javax.naming.Name arg0)
        {
            return new DirContextJNIImpl(getSchemaClassDefinition_mid20.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0)
        {
            return new DirContextJNIImpl(getSchemaClassDefinition_mid21.CallObject(this, arg0));
        }
        
        /// <summary>
        /// arg1 is passed to Java as an int; this wrapper does not check its value.
        /// </summary>
        public virtual void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2)
        {
            modifyAttributes_mid22.CallVoid(this, arg0, arg1, arg2);
        }
        
        /// <summary>
        /// The ModificationItem array goes to Java as a single array, so each item carries its own
        /// operation and attribute.
        /// </summary>
        public virtual void modifyAttributes(javax.naming.Name arg0, javax.naming.directory.ModificationItem[] arg1)
        {
            modifyAttributes_mid23.CallVoid(this, arg0, arg1);
        }
        
        public virtual void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1)
        {
            modifyAttributes_mid24.CallVoid(this, arg0, arg1);
        }
        
        public virtual void modifyAttributes(javax.naming.Name arg0, int arg1, javax.naming.directory.Attributes arg2)
        {
            modifyAttributes_mid25.CallVoid(this, arg0, arg1, arg2);
        }
    }
}
