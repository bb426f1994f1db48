/*
 * Wraps the Java enum ElementKind: the static methods values and valueOf call Java with a null
 * receiver, and the three instance predicates forward to the held enum constant.
 */
using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public sealed class ElementKind : java.lang.Enum
    {
        static readonly JClass clazz;
        static readonly JMethod values_mid0;
        static readonly JMethod isInterface_mid1;
        static readonly JMethod valueOf_mid2;
        static readonly JMethod isField_mid3;
        static readonly JMethod isClass_mid4;

        static ElementKind()
        {
            clazz = JClass.ForName("javax/lang/model/element/ElementKind");
            // values and valueOf are static on the Java side, so they use GetStaticMethod; the
            // other three are instance methods.
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljavax/lang/model/element/ElementKind;");
            isInterface_mid1 = clazz.GetMethod("isInterface", "()Z");
            valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/lang/model/element/ElementKind;");
            isField_mid3 = clazz.GetMethod("isField", "()Z");
            isClass_mid4 = clazz.GetMethod("isClass", "()Z");
        }

        protected ElementKind(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ElementKind(JObject other) : base(other)
        {
            // JNI wrapper object
        }

        public static JClass JClass { get { return clazz; } }

        public static javax.lang.model.element.ElementKind[] values()
        {
            // The Java array arrives in a JObjectArray and its Elements are cast through object to
            // ElementKind[], a check made only at runtime.
            var args = new JObjectArray(values_mid0.CallObject(null));
            var __ret = (javax.lang.model.element.ElementKind[])(object)args.Elements;
            return __ret;
        }

        public bool isInterface()
        {
            var __ret = isInterface_mid1.CallBoolean(this);
            return __ret;
        }

        public static javax.lang.model.element.ElementKind valueOf(java.lang.String arg0)
        {
            // Each call wraps the returned constant in a new ElementKind, so repeated calls give
            // distinct C# objects.
            var __ret = new javax.lang.model.element.ElementKind(valueOf_mid2.CallObject(null, arg0));
            return __ret;
        }

        public bool isField()
        {
            var __ret = isField_mid3.CallBoolean(this);
            return __ret;
        }

        public bool isClass()
        {
            var __ret = isClass_mid4.CallBoolean(this);
            return __ret;
        }
    }
}
