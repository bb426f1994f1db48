namespace org.w3c.dom
{
    
    
    /// <summary>
    ///* The <code>TypeInfo</code> interface represents a type referenced from <code>Element</code> or <code>Attr</code> nodes, specified in the schema
    ///     * associated with a document.
    ///     * 
    ///     * @since 1.5
    ///     */
    /// </summary>
    public sealed class TypeInfoJNIImpl : java.lang.Object, org.w3c.dom.TypeInfo
    {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// These values are single bits (1, 2, 4, 8), so they can be combined; for example,
        /// restriction plus list gives 9.
        /// </summary>
        public static readonly int DERIVATION_RESTRICTION;
        
        public static readonly int DERIVATION_EXTENSION;
        
        public static readonly int DERIVATION_UNION;
        
        public static readonly int DERIVATION_LIST;
        
        private static readonly global::Caffeine.Jni.JMethod getTypeName_mid0;
        
        private static readonly global::Caffeine.Jni.JMethod getTypeNamespace_mid1;
        
        private static readonly global::Caffeine.Jni.JMethod isDerivedFrom_mid2;
        
        #region JNI MetaData
        /// <summary>
        /// The constants are assigned before the class lookup, but all of them are set inside this
        /// static constructor, so none can be read before it finishes.
        /// </summary>
        static TypeInfoJNIImpl()
        {
            DERIVATION_RESTRICTION = 1;
            DERIVATION_EXTENSION = 2;
            DERIVATION_UNION = 4;
            DERIVATION_LIST = 8;
            clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/TypeInfo");
            getTypeName_mid0 = clazz.GetMethod("getTypeName", "()Ljava/lang/String;");
            getTypeNamespace_mid1 = clazz.GetMethod("getTypeNamespace", "()Ljava/lang/String;");
            // The signature "(Ljava/lang/String;Ljava/lang/String;I)Z" takes two strings and an
            // int and returns a Java boolean; the call below must pass arguments in that order and
            // use CallBoolean.
            isDerivedFrom_mid2 = clazz.GetMethod("isDerivedFrom", "(Ljava/lang/String;Ljava/lang/String;I)Z");
        }
        
        /// <summary>
        /// Constructor for use inside the JNI system.
        /// </summary>
        public TypeInfoJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other)
        {
        }
        
        /// <summary>
        /// Java class of TypeInfo. Used internaly by JNI system.
        /// </summary>
        public static global::Caffeine.Jni.JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        #endregion
        
        #region Java Methods
        /// <summary>
        ///*
        ///         * The name of a type declared for an element or attribute, or <code>null</code>.
        ///         */
        /// </summary>
        public java.lang.String getTypeName()
        {
            // A wrapper is built around whatever comes back, so a null type name from Java still
            // arrives here as a non-null String object.
            java.lang.String jniret_1 = new java.lang.String(getTypeName_mid0.CallObject(this));
            return jniret_1;
        }
        
        /// <summary>
        ///*
        ///         *  The namespace of the type declared for an element or attribute, or <code>null</code>.
        ///         */
        /// </summary>
        public java.lang.String getTypeNamespace()
        {
            // As with the type name, a null namespace is wrapped rather than returned as null.
            java.lang.String jniret_2 = new java.lang.String(getTypeNamespace_mid1.CallObject(this));
            return jniret_2;
        }
        
        /// <summary>
        ///*
        ///         * This method returns if there is a derivation between the reference type definition, i.e. the
        ///         *   <code>TypeInfo</code> on which the method is being called, and the other type definition,
        ///         *   i.e. the one passed as parameters.
        ///         * @param typeNamespaceArg The namsespace of the other type.
        ///         * @param typeNameArg The name of the other type.
        ///         * @param derivationMethod The derivation method.
        ///         * @return boolean True if there is a derivation, false otherwise.
        ///         */
        /// </summary>
        public bool isDerivedFrom(java.lang.String arg0, 
                java.lang.String arg1, int arg2)
        {
            bool jniret_3 = isDerivedFrom_mid2.CallBoolean(this, arg0, arg1, arg2);
            return jniret_3;
        }
        #endregion
    }
}
