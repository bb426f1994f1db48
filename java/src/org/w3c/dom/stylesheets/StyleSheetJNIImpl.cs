/*
 * Wraps a Java StyleSheet object reached through JNI and forwards each interface call to the Java
 * method of the same name. The class handle and method IDs are looked up once, when the static
 * fields initialize, and are shared by every instance. Each call passes this wrapper as the Java
 * receiver. String results are wrapped in java.lang.String, and node, media and parent-sheet
 * results in their own JNI wrappers. Booleans come back unwrapped.
 */
namespace org.w3c.dom.stylesheets {
    using Caffeine.Jni;

    public sealed class StyleSheetJNIImpl : java.lang.Object, StyleSheet {
        /// <summary>
        /// Static fields initialize in the order they are written, so this lookup must stay above
        /// the method-ID fields that call clazz.GetMethod, or clazz would still be null when they
        /// run.
        /// </summary>
        static Caffeine.Jni.JClass clazz = Caffeine.Jni.JClass.ForName("org/w3c/dom/stylesheets/StyleSheet");
        
        /// <summary>
        /// JNI finds a method by its name and its descriptor together: "()Ljava/lang/String;" means
        /// no arguments and a java.lang.String result, and it must match the Java declaration
        /// exactly.
        /// </summary>
        private static Caffeine.Jni.JMethod getType_mid0 = clazz.GetMethod("getType"
            , "()Ljava/lang/String;");
        private static Caffeine.Jni.JMethod getTitle_mid1 = clazz.GetMethod("getTitle"
            , "()Ljava/lang/String;");
        private static Caffeine.Jni.JMethod getOwnerNode_mid2 = clazz.GetMethod("getOwnerNode"
            , "()Lorg/w3c/dom/Node;");
        private static Caffeine.Jni.JMethod getMedia_mid3 = clazz.GetMethod("getMedia"
            , "()Lorg/w3c/dom/stylesheets/MediaList;");
        private static Caffeine.Jni.JMethod getParentStyleSheet_mid4 = clazz.GetMethod("getParentStyleSheet"
            , "()Lorg/w3c/dom/stylesheets/StyleSheet;");
        private static Caffeine.Jni.JMethod getDisabled_mid5 = clazz.GetMethod("getDisabled"
            , "()Z");
        private static Caffeine.Jni.JMethod getHref_mid6 = clazz.GetMethod("getHref"
            , "()Ljava/lang/String;");
        /// <summary>
        /// "(Z)V" takes one Java boolean and returns void.
        /// </summary>
        private static Caffeine.Jni.JMethod setDisabled_mid7 = clazz.GetMethod("setDisabled"
            , "(Z)V");

        // Constructor for when instantiated from JNI:
        public StyleSheetJNIImpl(JObject other) : base(other) {}

        // Free functions
        public static JClass JClass {
            get {
                return clazz;
            }
        }

        // Instance methods
        public java.lang.String getType() {
            return new java.lang.String(getType_mid0
                .CallObject(this));
        }
        public java.lang.String getTitle() {
            return new java.lang.String(getTitle_mid1
                .CallObject(this));
        }
        public Node getOwnerNode() {
            return new org.w3c.dom.NodeJNIImpl(getOwnerNode_mid2
                .CallObject(this));
        }
        public MediaList getMedia() {
            return new org.w3c.dom.stylesheets.MediaListJNIImpl(getMedia_mid3
                .CallObject(this));
        }
        public StyleSheet getParentStyleSheet() {
            // The parent sheet comes back as another StyleSheetJNIImpl, so it also sends its calls
            // across JNI.
            return new org.w3c.dom.stylesheets.StyleSheetJNIImpl(getParentStyleSheet_mid4
                .CallObject(this));
        }
        public bool getDisabled() {
            // CallBoolean gives a C# bool directly, so no wrapper is needed.
            return getDisabled_mid5
                .CallBoolean(this);
        }
        public java.lang.String getHref() {
            return new java.lang.String(getHref_mid6
                .CallObject(this));
        }
        public void setDisabled(bool arg0) {
            // arg0 is boxed to object to fit CallVoid's argument list and is sent as the single Z
            // parameter.
            setDisabled_mid7
                .CallVoid(this,((object)arg0));
        }
    }
}
