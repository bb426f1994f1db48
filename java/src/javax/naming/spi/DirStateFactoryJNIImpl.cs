/*
 * Wraps a Java object implementing javax/naming/spi/DirStateFactory and exposes both
 * getStateToBind overloads. Both method handles are looked up on the interface class in the static
 * constructor, told apart only by their JNI signatures, and each call copies its arguments into an
 * array in Java parameter order.
 */
namespace javax.naming.spi {
    using Caffeine.Jni;

    public sealed class DirStateFactoryJNIImpl : java.lang.Object, DirStateFactory, StateFactory {
        private static readonly JClass clazz;
        private static readonly JMethod getStateToBind_mid0;
        private static readonly JMethod getStateToBind_mid1;

        /// <summary>
        /// Gets the JNI type information for <see cref="DirStateFactoryJNIImpl"/>.
        /// </summary>
        public static JClass JClass => clazz;

        public DirStateFactoryJNIImpl(JObject other) : base(other) { }

        /// <summary>
        /// The five-argument form adds an Attributes value and wraps the returned reference in a
        /// DirStateFactory_Result proxy, which carries both an object and attributes.
        /// </summary>
        public javax.naming.spi.DirStateFactory_Result getStateToBind(java.lang.Object arg0, javax.naming.Name arg1, javax.naming.Context arg2, java.util.Hashtable arg3, javax.naming.directory.Attributes arg4) {
            var args = new object[5];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            args[3] = arg3;
            args[4] = arg4;
            var __rtrn = new javax.naming.spi.DirStateFactory_Result(getStateToBind_mid0.CallObject(this, args));
            return __rtrn;
        }

        /// <summary>
        /// The four-argument form resolves to the other signature, ending in Ljava/lang/Object;, so
        /// its result is wrapped as a plain java.lang.Object.
        /// </summary>
        public java.lang.Object getStateToBind(java.lang.Object arg0, javax.naming.Name arg1, javax.naming.Context arg2, java.util.Hashtable arg3) {
            var args = new object[4];
            args[0] = arg0;
            args[1] = arg1;
            args[2] = arg2;
            args[3] = arg3;
            var __rtrn = new java.lang.Object(getStateToBind_mid1.CallObject(this, args));
            return __rtrn;
        }

        static DirStateFactoryJNIImpl() {
            clazz = JClass.ForName(@"javax/naming/spi/DirStateFactory");
            // The $Result in the return descriptor names the nested Java class that
            // DirStateFactory_Result wraps.
            getStateToBind_mid0 = clazz.GetMethod(@"getStateToBind", @"(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;Ljavax/naming/directory/Attributes;)Ljavax/naming/spi/DirStateFactory$Result;");
            getStateToBind_mid1 = clazz.GetMethod(@"getStateToBind", @"(Ljava/lang/Object;Ljavax/naming/Name;Ljavax/naming/Context;Ljava/util/Hashtable;)Ljava/lang/Object;");
        }
    }
}
