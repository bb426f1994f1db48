/*
 * Exposes the Java SAX Attributes2Impl through JNI. It extends the AttributesImpl wrapper and adds
 * per-attribute declared and specified flags. Two public constructors create new Java objects, one
 * empty and one copying an existing Attributes. A third wraps a Java object that already exists,
 * and the protected one lets subclasses pass their own constructor. The flag getters and setters,
 * and the overridden add, remove and set methods, each call the method with the same name on the
 * Java object. That way the Java Attributes2Impl keeps the attribute list and its flags in step.
 */
namespace org.xml.sax.ext {
    using Caffeine.Jni;

    public class Attributes2Impl : org.xml.sax.helpers.AttributesImpl, Attributes2, Attributes {
        /// <summary>
        /// Keep this above the constructor and method lookups below, which read clazz as they
        /// initialize.
        /// </summary>
        private static Caffeine.Jni.JClass clazz =
            Caffeine.Jni.JClass.ForName("org/xml/sax/ext/Attributes2Impl");

        /// <summary>
        /// "()V" is the no-argument Java constructor.
        /// </summary>
        private static Caffeine.Jni.JConstructor ctor0 =
            clazz.GetConstructor("()V");
        /// <summary>
        /// This constructor takes an org.xml.sax.Attributes and copies from it.
        /// </summary>
        private static Caffeine.Jni.JConstructor ctor1 =
            clazz.GetConstructor("(Lorg/xml/sax/Attributes;)V");
            
        /// <summary>
        /// The three isSpecified overloads differ only by descriptor: qualified name, namespace URI
        /// plus local name, and attribute index. The same pattern holds for isDeclared below.
        /// </summary>
        private static Caffeine.Jni.JMethod isSpecified_mid0 = clazz.GetMethod("isSpecified",
            "(Ljava/lang/String;)Z");
        private static Caffeine.Jni.JMethod isSpecified_mid1 = clazz.GetMethod("isSpecified",
            "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static Caffeine.Jni.JMethod isSpecified_mid2 = clazz.GetMethod("isSpecified",
            "(I)Z");
        /// <summary>
        /// "(IZ)V" takes an attribute index and a boolean flag and returns void.
        /// </summary>
        private static Caffeine.Jni.JMethod setSpecified_mid3 = clazz.GetMethod("setSpecified",
            "(IZ)V");
        private static Caffeine.Jni.JMethod isDeclared_mid4 = clazz.GetMethod("isDeclared",
            "(I)Z");
        private static Caffeine.Jni.JMethod isDeclared_mid5 = clazz.GetMethod("isDeclared",
            "(Ljava/lang/String;)Z");
        private static Caffeine.Jni.JMethod isDeclared_mid6 = clazz.GetMethod("isDeclared",
            "(Ljava/lang/String;Ljava/lang/String;)Z");
        private static Caffeine.Jni.JMethod setDeclared_mid7 = clazz.GetMethod("setDeclared",
            "(IZ)V");
        private static Caffeine.Jni.JMethod removeAttribute_mid8 = clazz.GetMethod("removeAttribute",
            "(I)V");
        private static Caffeine.Jni.JMethod addAttribute_mid9 = clazz.GetMethod("addAttribute",
            "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
        private static Caffeine.Jni.JMethod setAttributes_mid10 = clazz.GetMethod("setAttributes",
            "(Lorg/xml/sax/Attributes;)V");
        
        /// <summary>
        /// ctor0 comes from Attributes2Impl's own class, so the Java object created is an
        /// Attributes2Impl, not a plain AttributesImpl.
        /// </summary>
        public Attributes2Impl() : base(ctor0) {
        }
        /// <summary>
        /// arg0 is passed on as the single argument to ctor1.
        /// </summary>
        public Attributes2Impl(Attributes arg0) : base(ctor1 , arg0) {
        }
        /// <summary>
        /// Wraps an existing Java object without creating a new one.
        /// </summary>
        public Attributes2Impl(JObject other) : base(other) {}
        /// <summary>
        /// Subclasses use this to choose which Java constructor runs and with which arguments.
        /// </summary>
        protected Attributes2Impl(JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        // Free functions
        public static new JClass JClass {
            get {
                return clazz;
            }
        }
        
        // Instance methods
        public virtual bool isSpecified(java.lang.String arg0) {
            return isSpecified_mid0.CallBoolean(this,((object)arg0));
        }
        public virtual bool isSpecified(java.lang.String arg0, java.lang.String arg1) {
            return isSpecified_mid1.CallBoolean(this,((object)arg0),((object)arg1));
        }
        public virtual bool isSpecified(int arg0) {
            // These lookups go by zero-based position in the attribute list.
            return isSpecified_mid2.CallBoolean(this,((object)arg0));
        }
        public virtual void setSpecified(int arg0, bool arg1) {
            // Both the index and the flag are boxed for the argument list, matching "(IZ)V".
            setSpecified_mid3.CallVoid(this,((object)arg0),((object)arg1));
        }
        public virtual bool isDeclared(int arg0) {
            return isDeclared_mid4.CallBoolean(this,((object)arg0));
        }
        public virtual bool isDeclared(java.lang.String arg0) {
            return isDeclared_mid5.CallBoolean(this,((object)arg0));
        }
        public virtual bool isDeclared(java.lang.String arg0, java.lang.String arg1) {
            return isDeclared_mid6.CallBoolean(this,((object)arg0),((object)arg1));
        }
        public virtual void setDeclared(int arg0, bool arg1) {
            setDeclared_mid7.CallVoid(this,((object)arg0),((object)arg1));
        }
        /// <summary>
        /// Removal goes through the Java Attributes2Impl version, so that side can drop the
        /// attribute's flags along with it.
        /// </summary>
        public override void removeAttribute(int arg0) {
            removeAttribute_mid8.CallVoid(this,((object)arg0));
        }
        public override void addAttribute(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4) {
            // The five strings follow the SAX order: namespace URI, local name, qualified name,
            // type and value.
            addAttribute_mid9.CallVoid(this,((object)arg0),((object)arg1),((object)arg2)
                            ,((object)arg3),((object)arg4));
        }
        public override void setAttributes(Attributes arg0) {
            // Replaces the whole list with arg0's attributes through the Java method of this
            // class.
            setAttributes_mid10.CallVoid(this,((object)arg0));
        }
    }
}
