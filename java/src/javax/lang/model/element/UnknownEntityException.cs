using System;
using Caffeine.Jni;

namespace javax.lang.model.element
{
    /// <summary>
    /// Wrapper for the Java exception javax.lang.model.UnknownEntityException, the base of the
    /// unknown-element and unknown-annotation-value exceptions.
    /// </summary>
    public class UnknownEntityException : java.lang.RuntimeException
    {
        static readonly JClass clazz = JClass.ForName("javax/lang/model/UnknownEntityException");

        protected UnknownEntityException(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public UnknownEntityException(JObject other) : base(other)
        {
        }

        public static new JClass JClass
        {
            get { return clazz; }
        }
    }
}
