/*
 * Forwards static validation calls from C# to the Java class com.dormeto.data.Validator through
 * JNI. The class and static method IDs are looked up once during type initialization, each keyed
 * by a JNI descriptor that fixes its parameter and return types. Every public static method passes
 * null as the receiver, because its Java target is static, and hands its arguments over unchanged.
 * The methods share no state beyond these cached IDs. Methods whose descriptor ends in Z return
 * the Java boolean as a C# bool, and those ending in V return nothing.
 */
namespace com.dormeto.data
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.data.Validator'.
    /// </summary>
    public class Validator : java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/data/Validator");
        /// <summary>
        /// The descriptor "()V" selects the Java constructor with no parameters, which the public
        /// parameterless constructor below uses.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
        private static readonly JMethod register_mid0 = clazz.GetStaticMethod("register", "(Lcom/dormeto/data/ScaleVersionMapKey;Lcom/dormeto/data/IValidator;)Lcom/dormeto/data/IValidator;");
        private static readonly JMethod validateResponse_mid1 = clazz.GetStaticMethod("validateResponse", "(Ljava/lang/String;Ljava/lang/String;Lcom/dormeto/mxi/ws/router/Instruction;Lcom/dormeto/mxi/ws/router/ResponseBatch;)V");
        private static readonly JMethod validate_mid2 = clazz.GetStaticMethod("validate", "(Ljava/lang/String;Ljava/lang/String;Lcom/dormeto/mxi/ws/router/Instruction;)V");
        private static readonly JMethod checkValidatorExists_mid3 = clazz.GetStaticMethod("checkValidatorExists", "(Ljava/lang/String;Ljava/lang/String;)V");
        /// <summary>
        /// This takes the same three arguments as validate, but its descriptor ends in Z, so the
        /// Java method returns a boolean instead of void.
        /// </summary>
        private static readonly JMethod validateNoThrow_mid4 = clazz.GetStaticMethod("validateNoThrow", "(Ljava/lang/String;Ljava/lang/String;Lcom/dormeto/mxi/ws/router/Instruction;)Z");
        private static readonly JMethod isValidationMarker_mid5 = clazz.GetStaticMethod("isValidationMarker", "(Ljava/lang/String;)Z");
        private static readonly JMethod validateResponseNoThrow_mid6 = clazz.GetStaticMethod("validateResponseNoThrow", "(Ljava/lang/String;Ljava/lang/String;Lcom/dormeto/mxi/ws/router/Instruction;Lcom/dormeto/mxi/ws/router/ResponseBatch;)Z");

        public Validator() 
            : base(ctor0, new object[]{})
        {
        }

        protected Validator(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public Validator(JObject other) 
            : base(other)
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
        /// The arguments go to Java in descriptor order: two Java strings, then the Instruction,
        /// then the ResponseBatch. The order must match the signature resolved above.
        /// </summary>
        public static void validateResponse(java.lang.String arg0, java.lang.String arg1, com.dormeto.mxi.ws.router.Instruction arg2, com.dormeto.mxi.ws.router.ResponseBatch arg3)
        {
            validateResponse_mid1.CallVoid(null, arg0, arg1, arg2, arg3);
        }

        public static void validate(java.lang.String arg0, java.lang.String arg1, com.dormeto.mxi.ws.router.Instruction arg2)
        {
            validate_mid2.CallVoid(null, arg0, arg1, arg2);
        }

        public static void checkValidatorExists(java.lang.String arg0, java.lang.String arg1)
        {
            checkValidatorExists_mid3.CallVoid(null, arg0, arg1);
        }

        public static bool validateNoThrow(java.lang.String arg0, java.lang.String arg1, com.dormeto.mxi.ws.router.Instruction arg2)
        {
            return validateNoThrow_mid4.CallBoolean(null, arg0, arg1, arg2);
        }

        public static bool isValidationMarker(java.lang.String arg0)
        {
            // Takes a single Java string and returns the Java boolean result directly.
            return isValidationMarker_mid5.CallBoolean(null, arg0);
        }

        public static bool validateResponseNoThrow(java.lang.String arg0, java.lang.String arg1, com.dormeto.mxi.ws.router.Instruction arg2, com.dormeto.mxi.ws.router.ResponseBatch arg3)
        {
            return validateResponseNoThrow_mid6.CallBoolean(null, arg0, arg1, arg2, arg3);
        }
    }
}
