/*
 * Forwards the two IValidator calls to a wrapped Java object through method handles looked up once
 * from the Java interface when the type is first used. A lookup that fails therefore fails on
 * first use of this type, not at each call.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.data
{
    /// <summary>
    /// Wraps a Java object that implements com.dormeto.data.IValidator.
    /// </summary>
    public sealed class IValidatorJNIImpl : java.lang.Object, IValidator
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/data/IValidator");
        /// <summary>
        /// Both descriptors take an Instruction and a Java boolean (Z) and return a Java boolean.
        /// validateResponse also takes a ResponseBatch. The C# parameters follow the same order.
        /// </summary>
        private static readonly JMethod validateResponse_mid0 = clazz.GetMethod("validateResponse", "(Lcom/dormeto/mxi/ws/router/Instruction;Lcom/dormeto/mxi/ws/router/ResponseBatch;Z)Z");
        private static readonly JMethod validate_mid1 = clazz.GetMethod("validate", "(Lcom/dormeto/mxi/ws/router/Instruction;Z)Z");

        public IValidatorJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// Hides the inherited JClass so this type reports the Java interface's class.
        /// </summary>
        public static new JClass JClass
        {
            get { return clazz; }
        }

        public bool validateResponse(com.dormeto.mxi.ws.router.Instruction arg0, com.dormeto.mxi.ws.router.ResponseBatch arg1, bool arg2)
        {
            // Invoked on the wrapped Java object, with the arguments passed in declaration order.
            return validateResponse_mid0.CallBoolean(this, arg0, arg1, arg2);
        }

        public bool validate(com.dormeto.mxi.ws.router.Instruction arg0, bool arg1)
        {
            return validate_mid1.CallBoolean(this, arg0, arg1);
        }
    }
}
