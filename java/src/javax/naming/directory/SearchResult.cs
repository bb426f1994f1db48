/*
 * Exposes the Java directory search result class, a Binding subtype, to C#. The static constructor
 * resolves four constructors and three methods once. Public constructors pass a resolved
 * constructor and a boxed argument array to the base. The methods forward to Java and wrap object
 * results in fresh C# wrappers. Unlike the interface wrappers, its methods are virtual or
 * override, so subclasses built through the protected constructor can replace them.
 */
namespace javax.naming.directory {
    using Caffeine.Jni;
    using global::java.lang;
    public class SearchResult : global::javax.naming.Binding {
        static private readonly JClass clazz;
        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;
        static private readonly JConstructor ctor2;
        static private readonly JConstructor ctor3;
        static private readonly JMethod getAttributes_mid0;
        static private readonly JMethod setAttributes_mid1;
        static private readonly JMethod toString_mid2;
        static unsafe SearchResult() {
            SearchResult.clazz = JClass.ForName("javax/naming/directory/SearchResult");
            // The constructor descriptors differ in two ways: whether a second String comes before
            // the Object, and whether a trailing boolean (Z) follows. Each one pairs with the C#
            // constructor of the same argument types below.
            SearchResult.ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;Z)V");
            SearchResult.ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            SearchResult.ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;Z)V");
            SearchResult.ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            SearchResult.getAttributes_mid0 = clazz.GetMethod("getAttributes", "()Ljavax/naming/directory/Attributes;");
            SearchResult.setAttributes_mid1 = clazz.GetMethod("setAttributes", "(Ljavax/naming/directory/Attributes;)V");
            SearchResult.toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }
        /// <summary>
        /// The array order must follow ctor0's descriptor: arg0 and arg1 as the two Strings, then
        /// the object, the attributes, and finally the bool, which is boxed to line up with Z.
        /// </summary>
        public SearchResult(global::java.lang.@String arg0, global::java.lang.@String arg1, global::java.lang.@Object arg2, global::javax.naming.directory.Attributes arg3, bool arg4) : base(SearchResult.ctor0, new object[] {arg0, arg1, arg2, arg3, arg4}) {
        }
        public SearchResult(global::java.lang.@String arg0, global::java.lang.@String arg1, global::java.lang.@Object arg2, global::javax.naming.directory.Attributes arg3) : base(SearchResult.ctor1, new object[] {arg0, arg1, arg2, arg3}) {
        }
        public SearchResult(global::java.lang.@String arg0, global::java.lang.@Object arg1, global::javax.naming.directory.Attributes arg2, bool arg3) : base(SearchResult.ctor2, new object[] {arg0, arg1, arg2, arg3}) {
        }
        public SearchResult(global::java.lang.@String arg0, global::java.lang.@Object arg1, global::javax.naming.directory.Attributes arg2) : base(SearchResult.ctor3, new object[] {arg0, arg1, arg2}) {
        }
        protected SearchResult(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public SearchResult(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Always wraps the result as AttributesJNIImpl, whatever Attributes class the Java object
        /// actually has, and builds a new wrapper on each call.
        /// </summary>
        public virtual global::javax.naming.directory.Attributes getAttributes() {
            JObject ret = global::javax.naming.directory.SearchResult.getAttributes_mid0.CallObject(this);
            global::javax.naming.directory.AttributesJNIImpl __ret = new global::javax.naming.directory.AttributesJNIImpl(ret);
            return __ret;
        }
        /// <summary>
        /// The argument must wrap a Java Attributes reference to match the descriptor.
        /// </summary>
        public virtual void setAttributes(global::javax.naming.directory.Attributes arg0) {
            global::javax.naming.directory.SearchResult.setAttributes_mid1.CallVoid(this, arg0);
        }
        /// <summary>
        /// Declared override, so calls made through a Binding-typed reference also reach this
        /// Java-backed version.
        /// </summary>
        public override global::java.lang.@String toString() {
            global::java.lang.@String __ret = new global::java.lang.@String(global::javax.naming.directory.SearchResult.toString_mid2.CallObject(this));
            return __ret;
        }
    }
}
