/*
 * Proxy for the Java nested class DirStateFactory$Result, whose constructor takes an object and an
 * Attributes value and whose two getters call back into Java to read them. The C# name uses an
 * underscore where the JNI class name has the $ separator.
 */
namespace javax.naming.spi {
    using Caffeine.Jni;

    public class DirStateFactory_Result : java.lang.Object {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getObject_mid0;
        private static readonly JMethod getAttributes_mid1;

        /// <summary>
        /// Gets the JNI type information for <see cref="DirStateFactory_Result"/>.
        /// </summary>
        public static JClass JClass => clazz;

        /// <summary>
        /// Argument order matters: the signature cached in ctor0 expects the Object first and the
        /// Attributes second.
        /// </summary>
        public DirStateFactory_Result(java.lang.Object arg0, javax.naming.directory.Attributes arg1) : base(ctor0, arg0, arg1 ) { }

        protected DirStateFactory_Result(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public DirStateFactory_Result(JObject other) : base(other) { }

        public virtual java.lang.Object getObject() {
            var __rtrn = new java.lang.Object(getObject_mid0.CallObject(this, new object[0]));
            return __rtrn;
        }

        public virtual javax.naming.directory.Attributes getAttributes() {
            // Wrapped in AttributesJNIImpl, the concrete proxy used here for the Attributes return
            // type.
            var __rtrn = new javax.naming.directory.AttributesJNIImpl(getAttributes_mid1.CallObject(this, new object[0]));
            return __rtrn;
        }

        static DirStateFactory_Result() {
            clazz = JClass.ForName(@"javax/naming/spi/DirStateFactory$Result");
            ctor0 = clazz.GetConstructor(@"(Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
            getObject_mid0 = clazz.GetMethod(@"getObject", @"()Ljava/lang/Object;");
            getAttributes_mid1 = clazz.GetMethod(@"getAttributes", @"()Ljavax/naming/directory/Attributes;");
        }
    }
}
