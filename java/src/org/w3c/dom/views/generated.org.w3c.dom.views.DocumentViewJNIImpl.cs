namespace org.w3c.dom.views
{
    
    
    /// <summary>
    /// Wraps a Java object that implements DocumentView so managed code can call it through the
    /// native bridge.
    /// </summary>
    public sealed class DocumentViewJNIImpl : java.lang.Object, org.w3c.dom.views.DocumentView
    {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JMethod getDefaultView_mid0;
        
        #region JNI MetaData
        static DocumentViewJNIImpl()
        {
            // The class is found by its slash-separated internal name, and the method below by its
            // JNI signature, so both must match the Java interface exactly or lookup fails when
            // the type is first used.
            clazz = global::Caffeine.Jni.JClass.ForName("org/w3c/dom/views/DocumentView");
            getDefaultView_mid0 = clazz.GetMethod("getDefaultView", "()Lorg/w3c/dom/views/AbstractView;");
        }
        
        /// <summary>
        /// Constructor for use inside the JNI system.
        /// </summary>
        public DocumentViewJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other)
        {
        }
        
        /// <summary>
        /// Java class of DocumentView. Used internaly by JNI system.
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
        ///         * The default abstract view for this <code>Document</code>. The value is <code>null</code> if no abstract views are associated with
        ///         * the document.
        ///         */
        /// </summary>
        public org.w3c.dom.views.AbstractView getDefaultView()
        {
            // The result is wrapped even when Java returns null, so callers cannot test the
            // returned reference for null to learn that no view exists.
            org.w3c.dom.views.AbstractViewJNIImpl jniret_1 = new org.w3c.dom.views.AbstractViewJNIImpl(getDefaultView_mid0.CallObject(this));
            return jniret_1;
        }
        #endregion
    }
}
