/*
 * Wraps the Java class com.dormeto.mxi.ws.router.Instruction, a Record subtype here, over JNI. It
 * offers the Java no-argument constructor, the Java constructor that takes another Instruction,
 * and wrapping of an existing Java reference.
 */
namespace com.dormeto.mxi.ws.router
{
    using Caffeine.Jni;

    /// <summary>
    /// A partial wrapper around the Java class 'com.dormeto.mxi.ws.router.Instruction'.
    /// </summary>
    public class Instruction : Record
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/ws/router/Instruction");
        private static readonly JConstructor ctor0 = clazz.GetConstructor("()V");
        private static readonly JConstructor ctor1 = clazz.GetConstructor("(Lcom/dormeto/mxi/ws/router/Instruction;)V");

        public Instruction() 
            : base(ctor0, new object[]{})
        {
        }

        /// <summary>
        /// Hands arg0 to the Java constructor whose descriptor takes one Instruction. What that
        /// constructor does with it is decided in Java.
        /// </summary>
        public Instruction(Instruction arg0) 
            : base(ctor1, new object[]{arg0})
        {
        }

        protected Instruction(JConstructor ctr, params object[] args) 
            : base(ctr, args)
        {
        }

        public Instruction(JObject other) 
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
    }
}
