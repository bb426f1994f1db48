namespace org.w3c.dom.stylesheets
{
    
    
    /// <summary>
    /// The <code>DocumentStyle</code> interface provides a mechanism by which a script can dynamically access and/or modify the style sheets for a
    /// document. The expectation is that an instance of the <code>DocumentStyle</code> interface can be obtained by using binding-specific casting
    /// methods on an instance of the <code>Document</code> interface.
    /// @since DOM Level 2
    /// </summary>
    public sealed class DocumentStyleJNIImpl : java.lang.Object, org.w3c.dom.stylesheets.DocumentStyle
    {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        private static readonly global::Caffeine.Jni.JMethod getStyleSheets_mid0;
        
        #region JNI MetaData
        static DocumentStyleJNIImpl()
        {
            // The class is looked up once, in the static constructor; if the name does not
            // resolve, every later use of this type fails.
            clazz = global::Caffeine.Jni.JClass.
                    ForName("org/w3c/dom/stylesheets/DocumentStyle");
            // The return type in the signature names the StyleSheetList interface, which is the
            // type the result is wrapped in below.
            getStyleSheets_mid0 = clazz.GetMethod("getStyleSheets",
                    "()Lorg/w3c/dom/stylesheets/StyleSheetList;");
        }
        
        /// <summary>
        /// Constructor for use inside the JNI system.
        /// </summary>
        public DocumentStyleJNIImpl(global::Caffeine.Jni.JObject other) : 
                base(other)
        {
        }
        
        /// <summary>
        /// Java class of DocumentStyle. Used internaly by JNI system.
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
        /// A list containing all the style sheets explicitly linked into or embedded in a document. For HTML documents, this includes external style
        /// sheets, included via the HTML LINK element, and inline STYLE elements. In XML, this includes external style sheets, included via style
        /// sheet processing instructions .
        /// </summary>
        public org.w3c.dom.stylesheets.StyleSheetList getStyleSheets()
        {
            // The object from Java is always wrapped in StyleSheetListJNIImpl; a null list from
            // Java is not turned into a null return here.
            org.w3c.dom.stylesheets.StyleSheetListJNIImpl jniret_1 = new org.w3c.dom.stylesheets.StyleSheetListJNIImpl(getStyleSheets_mid0.CallObject(this));
            return jniret_1;
        }
        #endregion
    }
}
