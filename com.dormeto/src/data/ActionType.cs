/*
 * Exposes the Java enum com.dormeto.data.ActionType to C# over JNI. The class and the IDs of its
 * static values and valueOf methods are resolved once, when the type is first used. Each call
 * forwards to Java and wraps the returned reference in a C# ActionType.
 */
namespace com.dormeto.data
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.data.ActionType'.
    /// </summary>
    public sealed class ActionType : java.lang.Enum
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/data/ActionType");
        /// <summary>
        /// The descriptor "()[L...;" selects the static values method that takes no arguments and
        /// returns an array of this enum type.
        /// </summary>
        private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/data/ActionType;");
        private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/data/ActionType;");

        protected ActionType(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public ActionType(JObject other) 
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

        public static ActionType[] values()
        {
            JObjectArray ret = new JObjectArray(values_mid0.CallObject(null));
            return (ActionType[]) ret.Elements;
        }

        public static ActionType valueOf(java.lang.String arg0)
        {
            return new ActionType(valueOf_mid1.CallObject(null, arg0));
        }
    }
}
