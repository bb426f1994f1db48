namespace org.w3c.dom {
    
    
    /// <summary>Wrapper class for org.w3c.dom.DOMImplementationSource</summary>
    /// <remarks>
    ///     <code>DOMImplementationSource</code> is an interface implemented by objects that
    ///     know how to provide <code>DOMImplementation</code> objects that have certain
    ///     features.
    ///     <p>See also the <a href='http://www.w3.org/TR/DOM-Level-3-Core/'>Document Object Model (DOM) Level 3 Core Specification</a>.
    /// </remarks>
    public sealed class DOMImplementationSourceJNIImpl : java.lang.Object, DOMImplementationSource {
        
        /// <summary>The JClass representing the org.w3c.dom.DOMImplementationSource class.</summary>
        private static Caffeine.Jni.JClass clazz;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.DOMImplementation getDOMImplementation(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getDOMImplementation_mid0;
        
        /// <summary>Method ID (mid) for method org.w3c.dom.DOMImplementationList getDOMImplementationList(java.lang.String)</summary>
        private static Caffeine.Jni.JMethod getDOMImplementationList_mid1;
        
        /// <summary>
        /// Runs once, before first use, and resolves both method IDs against the
        /// DOMImplementationSource interface. A descriptor mismatch fails here rather than at the
        /// call.
        /// </summary>
        static DOMImplementationSourceJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/DOMImplementationSource");
            getDOMImplementation_mid0 = clazz.GetMethod("getDOMImplementation", "(Ljava/lang/String;)Lorg/w3c/dom/DOMImplementation;");
            getDOMImplementationList_mid1 = clazz.GetMethod("getDOMImplementationList", "(Ljava/lang/String;)Lorg/w3c/dom/DOMImplementationList;");
        }

        /// <summary>
        /// Takes an existing Java object reference and hands it to the base class without checking
        /// its type.
        /// </summary>
        public DOMImplementationSourceJNIImpl(Caffeine.Jni.JObject other) : 
                base(other) {
        }
        
        /// <summary>Gets the JClass representing the org.w3c.dom.DOMImplementationSource class.</summary>
        /// <returns>the JClass representing the org.w3c.dom.DOMImplementationSource class</returns>
        public static Caffeine.Jni.JClass JClass {
            // Reading this property runs the static constructor first, so both method IDs are
            // resolved.
            get {
                return clazz;
            }
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.DOMImplementationSource.getDOMImplementation method.</summary>
        /// <returns>@return A <code>DOMImplementation</code> object.</returns>
        public DOMImplementation getDOMImplementation(java.lang.String arg0) {
            // The features string is forwarded unchanged. The result is always wrapped in a new
            // DOMImplementationJNIImpl.
            DOMImplementationJNIImpl jNIResult = new DOMImplementationJNIImpl(getDOMImplementation_mid0.CallObject(this, arg0));
            return jNIResult;
        }
        
        /// <summary>This is a JNI method that corresponds to the org.w3c.dom.DOMImplementationSource.getDOMImplementationList method.</summary>
        /// <returns>@return A list of DOMImplementation objects which support the
        ///   specified features.</returns>
        public DOMImplementationList getDOMImplementationList(java.lang.String arg0) {
            // The list stays a Java object behind the new DOMImplementationListJNIImpl wrapper.
            DOMImplementationListJNIImpl jNIResult = new DOMImplementationListJNIImpl(getDOMImplementationList_mid1.CallObject(this, arg0));
            return jNIResult;
        }
    }
}
