/*
 * Presents a Java object that implements the javax.jws.WebParam annotation interface as a C#
 * WebParam. Method IDs are looked up on the interface rather than on a concrete class, so each
 * call reaches whatever Java class implements it at run time. Instances are only built from an
 * existing JObject, and the annotation's values stay on the Java side.
 */
using Caffeine.Jni;
using java.lang;
using java.lang.annotation;
namespace javax.jws
{
    public sealed class WebParamJNIImpl : Object, WebParam, Annotation
    {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        private static readonly JMethod header_mid1;
        private static readonly JMethod mode_mid2;
        private static readonly JMethod targetNamespace_mid3;
        private static readonly JMethod partName_mid4;
        private static readonly JMethod equals_mid5;
        private static readonly JMethod toString_mid6;
        private static readonly JMethod hashCode_mid7;
        private static readonly JMethod annotationType_mid8;
        static WebParamJNIImpl()
        {
            clazz = JClass.ForName("javax/jws/WebParam");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            header_mid1 = clazz.GetMethod("header", "()Z");
            mode_mid2 = clazz.GetMethod("mode", "()Ljavax/jws/WebParam$Mode;");
            targetNamespace_mid3 = clazz.GetMethod("targetNamespace", "()Ljava/lang/String;");
            partName_mid4 = clazz.GetMethod("partName", "()Ljava/lang/String;");
            equals_mid5 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid6 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid7 = clazz.GetMethod("hashCode", "()I");
            annotationType_mid8 = clazz.GetMethod("annotationType", "()Ljava/lang/Class;");
        }

        public WebParamJNIImpl(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get
            {
                return clazz;
            }
        }

        /// <summary>
        /// Each string getter wraps the returned Java string reference in a new C# String on every
        /// call; nothing is cached.
        /// </summary>
        public String name()
        {
            String res = new String(name_mid0.CallObject(this));
            return res;
        }

        public bool header()
        {
            bool res = header_mid1.CallBoolean(this);
            return res;
        }

        /// <summary>
        /// Each call builds a new WebParam_Mode around the returned Java enum constant, so two
        /// calls yield distinct C# objects even for the same mode.
        /// </summary>
        public WebParam_Mode mode()
        {
            WebParam_Mode res = new WebParam_Mode(mode_mid2.CallObject(this));
            return res;
        }

        public String targetNamespace()
        {
            String res = new String(targetNamespace_mid3.CallObject(this));
            return res;
        }

        public String partName()
        {
            String res = new String(partName_mid4.CallObject(this));
            return res;
        }

        /// <summary>
        /// equals, toString and hashCode here are Java-named methods that run the annotation's own
        /// Java implementations; they are separate from the C# Equals, ToString and GetHashCode.
        /// </summary>
        public bool equals(Object arg0)
        {
            bool res = equals_mid5.CallBoolean(this, arg0);
            return res;
        }

        public String toString()
        {
            String res = new String(toString_mid6.CallObject(this));
            return res;
        }

        public int hashCode()
        {
            int res = hashCode_mid7.CallInt(this);
            return res;
        }

        public Class annotationType()
        {
            Class res = new Class(annotationType_mid8.CallObject(this));
            return res;
        }
    }
}
