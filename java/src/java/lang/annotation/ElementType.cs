/*
 * Wraps the Java ElementType enum for C#, resolving its static values and valueOf methods once and
 * calling them with no instance. values converts the returned Java array through JObjectArray and
 * casts its elements to ElementType[]. valueOf wraps the single returned reference in a new
 * ElementType.
 */
using System;
using Caffeine.Jni;

namespace java.lang.annotation
{
    public sealed class ElementType : Enum
    {
        private static readonly JClass clazz = JClass.ForName("java/lang/annotation/ElementType");

        private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/lang/annotation/ElementType;");
        private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/lang/annotation/ElementType;");

        protected ElementType(JConstructor ctr, params object[] args) : base(ctr, args) {}
        public ElementType(JObject other) : base(other) {}

        public static JClass JClass
        {
            get { return clazz; }
        }

        public static ElementType[] values()
        {
            JObjectArray array = new JObjectArray(values_mid0.CallObject(null));
            return (ElementType[])array.Elements;
        }
        public static ElementType valueOf(String arg0)
        {
            // Java rejects a name that matches no constant exactly.
            return new ElementType(valueOf_mid1.CallObject(null, arg0));
        }
    }
}
