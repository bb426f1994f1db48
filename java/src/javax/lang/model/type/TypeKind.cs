namespace javax.lang.model.type {

    /// <summary>
    /// Native JNI implementation for <see cref="global::javax.lang.model.type.TypeKind"/>.
    /// </summary>
    /// <remarks>
    /// Kinds of types, including primitive types, ARRAY, etc.
    /// </remarks>
    public sealed class TypeKind : global::java.lang.Enum {

        /// <summary>
        /// Both values and valueOf are static Java methods, so they are looked up with
        /// GetStaticMethod.
        /// </summary>
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod values_mid0;
        private static readonly Caffeine.Jni.JMethod isPrimitive_mid1;
        private static readonly Caffeine.Jni.JMethod valueOf_mid2;

        static TypeKind()
        {
            clazz = Caffeine.Jni.JClass.ForName("javax/lang/model/type/TypeKind");
            // The descriptor returns a Java array of TypeKind, which is converted into a .NET
            // array below.
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/lang/model/type/TypeKind;");
            isPrimitive_mid1 = clazz.GetMethod("isPrimitive", "()Z");
            valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/lang/model/type/TypeKind;");
        }

        /// <summary>
        /// Initializes a "sealed" class from a constructor and arguments.
        /// </summary>
        protected TypeKind(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}

        /// <summary>
        /// Contructs a <see cref="TypeKind"/> from an existing object.
        /// </summary>
        public TypeKind(Caffeine.Jni.JObject other) : base(other) {}

        /// <summary>
        /// Returns the Java class object for this type.
        /// </summary>
        public static new Caffeine.Jni.JClass JClass => clazz;

        // class javax.lang.model.type.TypeKind[] values();
        // ()[Ljavax/lang/model/type/TypeKind;
        public static TypeKind[] values()
        {
            // A null target is passed because the method is static. The cast depends on the
            // array's Elements already holding TypeKind instances.
            Caffeine.Jni.JObjectArray result = new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null)); return (TypeKind[])result.Elements;
        }

        // boolean isPrimitive();
        // ()Z
        public bool isPrimitive()
        {
            // Called on the instance, so this TypeKind must wrap a live Java enum constant.
            bool result = isPrimitive_mid1.CallBoolean(this);
            return result;
        }

        // class javax.lang.model.type.TypeKind valueOf(class java.lang.String arg0);
        // (Ljava/lang/String;)Ljavax/lang/model/type/TypeKind;
        public static TypeKind valueOf(global::java.lang.String arg0)
        {
            // Java's valueOf throws when the name matches no constant, so only exact constant
            // names are accepted.
            TypeKind result = new TypeKind(valueOf_mid2.CallObject(null, arg0)); return result;
        }

    }

}
