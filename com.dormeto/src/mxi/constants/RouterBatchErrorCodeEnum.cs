/*
 * Mirrors a Java enum of router batch error codes and forwards each call to the Java side over
 * JNI. The static constructor resolves the class, the static values, valueOf and
 * getEnumByErrorCode methods, and the instance getErrorCode method. Static calls pass a null
 * target object. Each call wraps the returned Java reference in a new C# object, so two lookups of
 * the same constant give two distinct wrappers.
 */
namespace com.dormeto.mxi.constants {
    public sealed class RouterBatchErrorCodeEnum : java.lang.Enum {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod values_mid0;
        private static readonly Caffeine.Jni.JMethod valueOf_mid1;
        private static readonly Caffeine.Jni.JMethod getErrorCode_mid2;
        private static readonly Caffeine.Jni.JMethod getEnumByErrorCode_mid3;
        /// <summary>
        /// The signature strings must match the Java declarations exactly, because each method is
        /// found by name plus signature.
        /// </summary>
        static RouterBatchErrorCodeEnum() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/mxi/constants/RouterBatchErrorCodeEnum");
            values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/RouterBatchErrorCodeEnum;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/RouterBatchErrorCodeEnum;");
            getErrorCode_mid2 = clazz.GetMethod("getErrorCode", "()I");
            getEnumByErrorCode_mid3 = clazz.GetStaticMethod("getEnumByErrorCode", "(Ljava/lang/Integer;)Lcom/dormeto/mxi/constants/RouterBatchErrorCodeEnum;");
        }
        protected RouterBatchErrorCodeEnum(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public RouterBatchErrorCodeEnum(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// The Java array reference is wrapped as a JObjectArray, and its Elements are then cast to
        /// the C# enum array type.
        /// </summary>
        public static RouterBatchErrorCodeEnum[] values() {
            Caffeine.Jni.JObjectArray array = new Caffeine.Jni.JObjectArray(values_mid0.CallObject((Caffeine.Jni.JObject)null, new object[0]));
            return (RouterBatchErrorCodeEnum[])(object)((Caffeine.Jni.JArray)array).Elements;
        }
        /// <summary>
        /// The constant is found by its name on the Java side, and the result is wrapped in a fresh
        /// C# object.
        /// </summary>
        public static RouterBatchErrorCodeEnum valueOf(java.lang.String arg0) {
            Caffeine.Jni.JMethod method = valueOf_mid1;
            RouterBatchErrorCodeEnum result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new RouterBatchErrorCodeEnum(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
        /// <summary>
        /// Reads the numeric code of this constant as a Java int through CallInt.
        /// </summary>
        public int getErrorCode() {
            int result = getErrorCode_mid2.CallInt((Caffeine.Jni.JObject)this, new object[0]);
            return result;
        }
        /// <summary>
        /// Takes a boxed java.lang.Integer rather than an int, because the Java signature declares
        /// an Integer parameter.
        /// </summary>
        public static RouterBatchErrorCodeEnum getEnumByErrorCode(java.lang.Integer arg0) {
            Caffeine.Jni.JMethod method = getEnumByErrorCode_mid3;
            RouterBatchErrorCodeEnum result;
            object[] args = new object[1];
            args[0] = arg0;
            result = new RouterBatchErrorCodeEnum(method.CallObject((Caffeine.Jni.JObject)null, args));
            return result;
        }
    }
}
