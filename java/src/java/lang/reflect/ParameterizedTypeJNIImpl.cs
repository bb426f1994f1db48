using Caffeine.Jni;


namespace java.lang.reflect
{
    // A JNI implementation of java.lang.reflect.ParameterizedType
    public sealed class ParameterizedTypeJNIImpl : Object,
        ParameterizedType
    {
        // Permit a java.lang.reflect.ParameterizedTypeJNIImpl instance to be cast to a J interface type.
        public ParameterizedTypeJNIImpl(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/lang/reflect/ParameterizedType");

        /// <summary>
        /// The [Ljava/lang/reflect/Type; descriptor means an array of Type references comes back as
        /// one object.
        /// </summary>
        private static readonly JMethod getActualTypeArguments_mid0 = clazz.GetMethod("getActualTypeArguments", "()[Ljava/lang/reflect/Type;");
        private static readonly JMethod getOwnerType_mid1 = clazz.GetMethod("getOwnerType", "()Ljava/lang/reflect/Type;");
        private static readonly JMethod getRawType_mid2 = clazz.GetMethod("getRawType", "()Ljava/lang/reflect/Type;");

        // Returns the java.lang.reflect.ParameterizedType class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public abstract java.lang.reflect.Type[] java.lang.reflect.ParameterizedType.getActualTypeArguments()
        public Type[] getActualTypeArguments()
        {
            JObjectArray arrayRetVal = new JObjectArray(getActualTypeArguments_mid0.CallObject((JObject)this));

            // The elements are cast to TypeJNIImpl[] through object, so the element type is not
            // checked at compile time.
            return (TypeJNIImpl[])(object)arrayRetVal.Elements;
        }
        // Link to Java public abstract java.lang.reflect.Type java.lang.reflect.ParameterizedType.getOwnerType()
        public Type getOwnerType()
        {
            // The owner type is wrapped as TypeJNIImpl, because Type is only an interface.
            Type objRetVal = new TypeJNIImpl(getOwnerType_mid1.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract java.lang.reflect.Type java.lang.reflect.ParameterizedType.getRawType()
        public Type getRawType()
        {
            Type objRetVal = new TypeJNIImpl(getRawType_mid2.CallObject((JObject)this));

            return objRetVal;
        }
    }
}
