/*
 * A concrete wrapper for each AbstractStringBuilder reference returned from Java: it holds an
 * existing Java object and implements toString by calling Java's toString through its own lookup.
 */
using System;
using Caffeine.Jni;

namespace java.lang
{
    public sealed class AbstractStringBuilderJNIImpl : AbstractStringBuilder
    {
        private static readonly JClass clazz = JClass.ForName("java/lang/AbstractStringBuilder");
        private static readonly JMethod toString_mid52 = clazz.GetMethod("toString", "()Ljava/lang/String;");

        public AbstractStringBuilderJNIImpl(JObject other): base(other) {}

        public override String toString()
        {
            String a = new String(toString_mid52.CallObject(this));
            return a;
        }
    }
    
}
