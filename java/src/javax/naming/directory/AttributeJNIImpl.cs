/*
 * Wraps a Java object that implements the javax.naming.directory.Attribute interface so .NET code
 * can call it through JNI. The class handle is resolved from the interface itself, so the cached
 * method handles fit any implementing object, and such an object reaches this wrapper only through
 * the JObject constructor. Every method packs its arguments into an object array in descriptor
 * order and calls the cached handle for its return kind: boolean, int, object or void. Object
 * results are wrapped in a .NET wrapper type.
 */
namespace javax.naming.directory
{
    using global::System;
    
    
    public sealed class AttributeJNIImpl : global::java.lang.Object, global::javax.naming.directory.Attribute, global::java.lang.Cloneable, global::java.io.Serializable {
        
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// Assigned in the static constructor alongside the lookups; nothing else in this class
        /// reads it.
        /// </summary>
        public static readonly long serialVersionUID;
        
        private static readonly global::Caffeine.Jni.JMethod add_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod add_mid1;
        
        private static readonly global::Caffeine.Jni.JMethod remove_mid2;
        
        private static readonly global::Caffeine.Jni.JMethod remove_mid3;
        
        private static readonly global::Caffeine.Jni.JMethod get_mid4;
        
        private static readonly global::Caffeine.Jni.JMethod get_mid5;
        
        private static readonly global::Caffeine.Jni.JMethod clone_mid6;
        
        private static readonly global::Caffeine.Jni.JMethod clear_mid7;
        
        private static readonly global::Caffeine.Jni.JMethod contains_mid8;
        
        private static readonly global::Caffeine.Jni.JMethod size_mid9;
        
        private static readonly global::Caffeine.Jni.JMethod set_mid10;
        
        private static readonly global::Caffeine.Jni.JMethod getID_mid11;
        
        private static readonly global::Caffeine.Jni.JMethod getAll_mid12;
        
        private static readonly global::Caffeine.Jni.JMethod getAttributeDefinition_mid13;
        
        private static readonly global::Caffeine.Jni.JMethod getAttributeSyntaxDefinition_mid14;
        
        private static readonly global::Caffeine.Jni.JMethod isOrdered_mid15;
        
        /// <summary>
        /// Each handle is found by name plus JNI descriptor, so overloads such as the two add
        /// methods, (Ljava/lang/Object;)Z and (ILjava/lang/Object;)V, get separate handles. If any
        /// lookup here throws, .NET reports it as a TypeInitializationException and the type cannot
        /// be used afterwards.
        /// </summary>
        static AttributeJNIImpl() {
            serialVersionUID = 8707690322213556804;
            clazz = Caffeine.Jni.JClass.ForName("javax/naming/directory/Attribute");
            add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
            add_mid1 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
            remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
            remove_mid3 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
            get_mid4 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
            get_mid5 = clazz.GetMethod("get", "()Ljava/lang/Object;");
            clone_mid6 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            clear_mid7 = clazz.GetMethod("clear", "()V");
            contains_mid8 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
            size_mid9 = clazz.GetMethod("size", "()I");
            set_mid10 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
            getID_mid11 = clazz.GetMethod("getID", "()Ljava/lang/String;");
            getAll_mid12 = clazz.GetMethod("getAll", "()Ljavax/naming/NamingEnumeration;");
            getAttributeDefinition_mid13 = clazz.GetMethod("getAttributeDefinition", "()Ljavax/naming/directory/DirContext;");
            getAttributeSyntaxDefinition_mid14 = clazz.GetMethod("getAttributeSyntaxDefinition", "()Ljavax/naming/directory/DirContext;");
            isOrdered_mid15 = clazz.GetMethod("isOrdered", "()Z");
        }
        
        /// <summary>
        /// The only constructor: an interface has no Java constructor to call, so the wrapper can
        /// only adopt an existing reference.
        /// </summary>
        public AttributeJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        public static global::Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// The single-argument add maps to the (Object)Z overload and returns Java's boolean result
        /// unchanged.
        /// </summary>
        public unsafe bool add(global::java.lang.Object arg0) {
            global::Caffeine.Jni.JMethod a_Meth = add_mid0;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        public unsafe void add(int arg0, global::java.lang.Object arg1) {
            global::Caffeine.Jni.JMethod a_Meth = add_mid1;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            object[] a_Args = new object[2];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_Meth.CallVoid(a_This, a_Args);
        }
        
        public unsafe bool remove(global::java.lang.Object arg0) {
            global::Caffeine.Jni.JMethod a_Meth = remove_mid2;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// C# overload resolution picks this form for an int argument. So remove(0) goes to the
        /// (I)Ljava/lang/Object; handle and returns the Java result wrapped as Object, while
        /// remove(someObject) goes to the boolean overload above.
        /// </summary>
        public unsafe global::java.lang.Object remove(int arg0) {
            global::Caffeine.Jni.JMethod a_Meth = remove_mid3;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            global::java.lang.Object a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = new global::java.lang.Object(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        public unsafe global::java.lang.Object get(int arg0) {
            global::Caffeine.Jni.JMethod a_Meth = get_mid4;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            global::java.lang.Object a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = new global::java.lang.Object(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        /// <summary>
        /// The no-argument get is a separate Java overload with descriptor ()Ljava/lang/Object; and
        /// takes no index.
        /// </summary>
        public unsafe global::java.lang.Object get() {
            global::java.lang.Object a_RetVal;
            a_RetVal = new global::java.lang.Object(get_mid5.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// The copy comes back typed as a plain java.lang.Object wrapper, so the Attribute methods
        /// are not reachable on it without wrapping it again.
        /// </summary>
        public unsafe global::java.lang.Object clone() {
            global::java.lang.Object a_RetVal;
            a_RetVal = new global::java.lang.Object(clone_mid6.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        public unsafe void clear() {
            clear_mid7.CallVoid(this, new object[0]);
        }
        
        /// <summary>
        /// Returns true or false exactly as the Java call reports it; the argument is not checked
        /// on the .NET side.
        /// </summary>
        public unsafe bool contains(global::java.lang.Object arg0) {
            global::Caffeine.Jni.JMethod a_Meth = contains_mid8;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            bool a_RetVal;
            object[] a_Args = new object[1];
            a_Args[0] = arg0;
            a_RetVal = a_Meth.CallBoolean(a_This, a_Args);
            return a_RetVal;
        }
        
        /// <summary>
        /// The Java int comes back through CallInt with no conversion.
        /// </summary>
        public unsafe int size() {
            int a_RetVal;
            a_RetVal = size_mid9.CallInt(this, new object[0]);
            return a_RetVal;
        }
        
        /// <summary>
        /// Both the index and the value are passed through in descriptor order, and the object Java
        /// returns is wrapped as a plain java.lang.Object.
        /// </summary>
        public unsafe global::java.lang.Object set(
                    int arg0, 
                    global::java.lang.Object arg1) {
            global::Caffeine.Jni.JMethod a_Meth = set_mid10;
            global::javax.naming.directory.AttributeJNIImpl a_This = this;
            global::java.lang.Object a_RetVal;
            object[] a_Args = new object[2];
            a_Args[0] = arg0;
            a_Args[1] = arg1;
            a_RetVal = new global::java.lang.Object(a_Meth.CallObject(a_This, a_Args));
            return a_RetVal;
        }
        
        public unsafe global::java.lang.String getID() {
            global::java.lang.String a_RetVal;
            a_RetVal = new global::java.lang.String(getID_mid11.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// Java returns an interface type here, so the reference is wrapped in the
        /// NamingEnumerationJNIImpl class and callers see it only through the NamingEnumeration
        /// interface.
        /// </summary>
        public unsafe global::javax.naming.NamingEnumeration getAll() {
            global::javax.naming.NamingEnumeration a_RetVal = new global::javax.naming.NamingEnumerationJNIImpl(getAll_mid12.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// The definition context comes back as an interface reference and is wrapped in
        /// DirContextJNIImpl. The syntax-definition method below does the same with its own handle.
        /// </summary>
        public unsafe global::javax.naming.directory.DirContext getAttributeDefinition() {
            global::javax.naming.directory.DirContext a_RetVal = new global::javax.naming.directory.DirContextJNIImpl(getAttributeDefinition_mid13.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        public unsafe global::javax.naming.directory.DirContext getAttributeSyntaxDefinition() {
            global::javax.naming.directory.DirContext a_RetVal = new global::javax.naming.directory.DirContextJNIImpl(getAttributeSyntaxDefinition_mid14.CallObject(this, new object[0]));
            return a_RetVal;
        }
        
        /// <summary>
        /// Returns the Java boolean as is; no state is kept on the .NET side.
        /// </summary>
        public unsafe bool isOrdered() {
            bool a_RetVal;
            a_RetVal = isOrdered_mid15.CallBoolean(this, new object[0]);
            return a_RetVal;
        }
    }
}
