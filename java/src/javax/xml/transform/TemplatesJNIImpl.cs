/*
 * Wraps a Java Templates object so C# code can read its output properties and obtain transformers.
 * The static constructor resolves the Java interface and both method handles once. Each call then
 * invokes the bound method on the wrapped reference and wraps what comes back in a new object.
 */
using System;
using Caffeine.Jni;

namespace javax.xml.transform
{
    public sealed class TemplatesJNIImpl : java.lang.Object, Templates
    {
        //
        // Java Method bindings
        //
        private static readonly JClass clazz;
        private static readonly JMethod getOutputProperties_mid0;
        private static readonly JMethod newTransformer_mid1;

        static TemplatesJNIImpl()
        {
            // Handles are looked up on the interface, so JNI dispatches each call to whatever Java
            // class implements it.
            clazz = JClass.ForName("javax/xml/transform/Templates");
            getOutputProperties_mid0 = clazz.GetMethod("getOutputProperties","()Ljava/util/Properties;");
            newTransformer_mid1 = clazz.GetMethod("newTransformer","()Ljavax/xml/transform/Transformer;");
        }
        public TemplatesJNIImpl(JObject other) : base(other)
        {
        }

        //
        // Object Methods
        //
        public static JClass JClass 
        {
            get
            {
                return clazz;
            }
        }

        //
        // Java Methods
        //
        public java.util.Properties getOutputProperties()
        {
            java.util.Properties __jret = new java.util.Properties(getOutputProperties_mid0.CallObject(this));
            return __jret;
        }

        public Transformer newTransformer()
        {
            TransformerJNIImpl __jret = new TransformerJNIImpl(newTransformer_mid1.CallObject(this));
            return __jret;
        }

    }

}
