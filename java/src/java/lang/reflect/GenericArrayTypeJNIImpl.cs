/*
 * Gives C# code a concrete wrapper for any Java object that implements the generic array type
 * interface, whose class is resolved once in the static constructor.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.lang.reflect
{
    public sealed class GenericArrayTypeJNIImpl : Object, GenericArrayType, Type
    {
        private static readonly JClass clazz;
        private static readonly JMethod getGenericComponentType_mid0;
        static GenericArrayTypeJNIImpl()
        {
            clazz = JClass.ForName("java/lang/reflect/GenericArrayType");
            getGenericComponentType_mid0 = clazz.GetMethod("getGenericComponentType", "()Ljava/lang/reflect/Type;");
        }
        public GenericArrayTypeJNIImpl(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
        public Type getGenericComponentType()
        {
            // The component's concrete Java class is unknown here, so it is wrapped in the general
            // type wrapper.
            TypeJNIImpl result = new TypeJNIImpl(getGenericComponentType_mid0.CallObject(this));
            return result;
        }
    }
}
