using Caffeine.Jni;


namespace java.lang
{
    // A JNI implementation of java.lang.SafeVarargs
    public sealed class SafeVarargsJNIImpl : Object,
        SafeVarargs
    {
        // Permit a java.lang.SafeVarargsJNIImpl instance to be cast to a J interface type.
        public SafeVarargsJNIImpl(JObject other) : base(other)
        {
        }

        private static readonly JClass clazz = JClass.ForName("java/lang/SafeVarargs");

        /// <summary>
        /// The handles are looked up on SafeVarargs, and JNI resolves them from the inherited
        /// Annotation interface methods.
        /// </summary>
        private static readonly JMethod equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        private static readonly JMethod toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        private static readonly JMethod hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
        private static readonly JMethod annotationType_mid3 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");

        // Returns the java.lang.SafeVarargs class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public abstract boolean java.lang.annotation.Annotation.equals(java.lang.Object)
        public bool equals(Object arg0)
        {
            
            // The argument is passed as a Java object reference. Equality is decided by the Java
            // side, not by .NET reference equality.
            bool retVal = equals_mid0.CallBoolean((JObject)this, arg0);

            return retVal;
        }
        // Link to Java public abstract java.lang.String java.lang.annotation.Annotation.toString()
        public String toString()
        {
            String objRetVal = new String(toString_mid1.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract int java.lang.annotation.Annotation.hashCode()
        public int hashCode()
        {
            int retVal = hashCode_mid2.CallInt((JObject)this);

            return retVal;
        }
        // Link to Java public abstract java.lang.Class java.lang.annotation.Annotation.annotationType()
        public Class annotationType()
        {
            // The result is a Java Class reference wrapped as a .NET Class.
            Class objRetVal = new Class(annotationType_mid3.CallObject((JObject)this));

            return objRetVal;
        }
    }
}
