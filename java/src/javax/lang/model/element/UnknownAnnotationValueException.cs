/*
 * Wraps the Java exception UnknownAnnotationValueException, which C# can create from an annotation
 * value and an argument and then read both back through two JNI getters.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public class UnknownAnnotationValueException : javax.lang.model.UnknownEntityException
    {
        static readonly JClass clazz;
        static readonly JConstructor ctor0;
        static readonly JMethod getArgument_mid0;
        static readonly JMethod getUnknownAnnotationValue_mid1;

        static UnknownAnnotationValueException()
        {
            clazz = JClass.ForName("javax/lang/model/element/UnknownAnnotationValueException");
            // The (AnnotationValue, Object) descriptor matches the public constructor, which
            // passes arg0 and arg1 to the base in that order.
            ctor0 = clazz.GetConstructor("(Ljavax/lang/model/element/AnnotationValue;Ljava/lang/Object;)V");
            getArgument_mid0 = clazz.GetMethod("getArgument", "()Ljava/lang/Object;");
            getUnknownAnnotationValue_mid1 = clazz.GetMethod("getUnknownAnnotationValue", "()Ljavax/lang/model/element/AnnotationValue;");
        }

        public UnknownAnnotationValueException(javax.lang.model.element.AnnotationValue arg0, java.lang.Object arg1) : base(ctor0, arg0, arg1)
        {
        }

        protected UnknownAnnotationValueException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public UnknownAnnotationValueException(JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static JClass JClass { get { return clazz; } }

        public virtual global::java.lang.Object getArgument()
        {
            // Returned as a plain java.lang.Object wrapper, whatever its Java type.
            var __ret = new java.lang.Object(getArgument_mid0.CallObject(this));
            return __ret;
        }

        public virtual global::javax.lang.model.element.AnnotationValue getUnknownAnnotationValue()
        {
            // The returned reference is wrapped in a new AnnotationValueJNIImpl, which is handed
            // back as the declared AnnotationValue type.
            var __ret = new javax.lang.model.element.AnnotationValueJNIImpl(getUnknownAnnotationValue_mid1.CallObject(this));
            return __ret;
        }
    }
}
