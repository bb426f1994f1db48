/*
 * Exposes the Java DOMImplementationRegistry class from the DOM bootstrap package to .NET. The
 * static constructor resolves one static method handle and three instance method handles once. A
 * registry wrapper normally comes from newInstance, which calls the static Java factory. It is
 * then queried with a feature string through getDOMImplementation or getDOMImplementationList, or
 * extended with addSource.
 */
using Caffeine.Jni;
using java.lang;

namespace org.w3c.dom.bootstrap {
    public sealed class DOMImplementationRegistry : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JMethod newInstance_mid0;
        private static readonly JMethod getDOMImplementation_mid1;
        private static readonly JMethod addSource_mid2;
        private static readonly JMethod getDOMImplementationList_mid3;
        static DOMImplementationRegistry() {
            clazz = JClass.ForName("org/w3c/dom/bootstrap/DOMImplementationRegistry");
            // This handle is looked up with GetStaticMethod, unlike the others, because
            // newInstance is a static Java method that takes no arguments and returns a registry.
            newInstance_mid0 = clazz.GetStaticMethod("newInstance", "()Lorg/w3c/dom/bootstrap/DOMImplementationRegistry;");
            getDOMImplementation_mid1 = clazz.GetMethod("getDOMImplementation", "(Ljava/lang/String;)Lorg/w3c/dom/DOMImplementation;");
            addSource_mid2 = clazz.GetMethod("addSource", "(Lorg/w3c/dom/DOMImplementationSource;)V");
            getDOMImplementationList_mid3 = clazz.GetMethod("getDOMImplementationList", "(Ljava/lang/String;)Lorg/w3c/dom/DOMImplementationList;");
        }
        protected DOMImplementationRegistry(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public DOMImplementationRegistry(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public static DOMImplementationRegistry newInstance() {
            // The static call passes null as the target object, and the returned handle is wrapped
            // in a new registry wrapper.
            DOMImplementationRegistry __return = new DOMImplementationRegistry(newInstance_mid0.CallObject(null));
            return __return;
        }
        public DOMImplementation getDOMImplementation(java.lang.String arg0) {
            // The String argument goes to Java as is; the result, typed as the DOMImplementation
            // interface, is wrapped in DOMImplementationJNIImpl.
            DOMImplementationJNIImpl __return = new DOMImplementationJNIImpl(getDOMImplementation_mid1.CallObject(this, arg0));
            return __return;
        }
        public void addSource(DOMImplementationSource arg0) {
            addSource_mid2.CallVoid(this, arg0);
        }
        public DOMImplementationList getDOMImplementationList(java.lang.String arg0) {
            DOMImplementationListJNIImpl __return = new DOMImplementationListJNIImpl(getDOMImplementationList_mid3.CallObject(this, arg0));
            return __return;
        }

    }
}
