/*
 * Proxy for javax/tools/ForwardingJavaFileObject that adds the JavaFileObject queries on top of
 * the ForwardingFileObject proxy. It caches no constructor handle, so an instance is obtained only
 * by wrapping an existing JObject or by a subclass passing its own resolved constructor. Each
 * query calls its cached method and wraps the result in the matching proxy type.
 */
namespace javax.tools {
    using Caffeine.Jni;

    public class ForwardingJavaFileObject : ForwardingFileObject, JavaFileObject, FileObject {
        private static readonly JClass clazz;
        private static readonly JMethod getKind_mid0;
        private static readonly JMethod getAccessLevel_mid1;
        private static readonly JMethod getNestingKind_mid2;
        private static readonly JMethod isNameCompatible_mid3;

        /// <summary>
        /// Gets the JNI type information for <see cref="ForwardingJavaFileObject"/>.
        /// </summary>
        public static JClass JClass => clazz;
        protected ForwardingJavaFileObject(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public ForwardingJavaFileObject(JObject other) : base(other) { }

        /// <summary>
        /// The returned enum constant is wrapped in the JavaFileObject_Kind proxy; the underscore
        /// stands for the $ in the Java nested name JavaFileObject$Kind.
        /// </summary>
        public virtual javax.tools.JavaFileObject_Kind getKind() {
            var __rtrn = new javax.tools.JavaFileObject_Kind(getKind_mid0.CallObject(this, new object[0]));
            return __rtrn;
        }

        public virtual javax.lang.model.element.Modifier getAccessLevel() {
            var __rtrn = new javax.lang.model.element.Modifier(getAccessLevel_mid1.CallObject(this, new object[0]));
            return __rtrn;
        }

        public virtual javax.lang.model.element.NestingKind getNestingKind() {
            var __rtrn = new javax.lang.model.element.NestingKind(getNestingKind_mid2.CallObject(this, new object[0]));
            return __rtrn;
        }

        /// <summary>
        /// Arguments go in Java parameter order, the String first and the kind second, matching the
        /// descriptor cached in isNameCompatible_mid3; the result is read with CallBoolean.
        /// </summary>
        public virtual bool isNameCompatible(java.lang.String arg0, javax.tools.JavaFileObject_Kind arg1) {
            var args = new object[2];
            args[0] = arg0;
            args[1] = arg1;
            var __rtrn = isNameCompatible_mid3.CallBoolean(this, args);
            return __rtrn;
        }

        static ForwardingJavaFileObject() {
            clazz = JClass.ForName(@"javax/tools/ForwardingJavaFileObject");
            getKind_mid0 = clazz.GetMethod(@"getKind", @"()Ljavax/tools/JavaFileObject$Kind;");
            getAccessLevel_mid1 = clazz.GetMethod(@"getAccessLevel", @"()Ljavax/lang/model/element/Modifier;");
            getNestingKind_mid2 = clazz.GetMethod(@"getNestingKind", @"()Ljavax/lang/model/element/NestingKind;");
            isNameCompatible_mid3 = clazz.GetMethod(@"isNameCompatible", @"(Ljava/lang/String;Ljavax/tools/JavaFileObject$Kind;)Z");
        }
    }
}
