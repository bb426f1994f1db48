/*
 * Exposes a Java router batch that has no route yet, so C# code can create one, copy one and add
 * instructions to it. The static constructor binds two Java constructors and two methods. The
 * public constructors create a new Java object through the matching constructor, while the JObject
 * constructor only wraps a reference that already exists. Every method runs on the Java object,
 * and no batch state is kept in C#.
 */
namespace com.dormeto.mxi.ws.router {
    public class UnroutedBatch : Batch {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JMethod addInstruction_mid0;
        private static readonly Caffeine.Jni.JMethod equals_mid1;
        static UnroutedBatch() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/mxi/ws/router/UnroutedBatch");
            ctor0 = clazz.GetConstructor("()V");
            ctor1 = clazz.GetConstructor("(Lcom/dormeto/mxi/ws/router/UnroutedBatch;)V");
            addInstruction_mid0 = clazz.GetMethod("addInstruction", "(Lcom/dormeto/mxi/ws/router/Instruction;)V");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        }
        /// <summary>
        /// Creates an empty batch through the no-argument Java constructor.
        /// </summary>
        public UnroutedBatch() : base(ctor0, new object[0]) {
        }
        /// <summary>
        /// Passes the given batch to the Java constructor that takes an UnroutedBatch, which is the
        /// copy constructor.
        /// </summary>
        public UnroutedBatch(UnroutedBatch arg0) : base(ctor1, new object[]{arg0}) {
        }
        protected UnroutedBatch(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        /// <summary>
        /// Wraps an existing Java reference without creating a new Java object.
        /// </summary>
        public UnroutedBatch(Caffeine.Jni.JObject other) : base(other) {
        }
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Hands the instruction to the Java method, which adds it to this batch's state on the
        /// Java side.
        /// </summary>
        public virtual void addInstruction(Instruction arg0) {
            Caffeine.Jni.JMethod method = addInstruction_mid0;
            UnroutedBatch self = this;
            object[] args = new object[1];
            args[0] = arg0;
            method.CallVoid((Caffeine.Jni.JObject)self, args);
        }
        /// <summary>
        /// Equality is decided by the Java equals method, not by comparing C# references.
        /// </summary>
        public override bool equals(java.lang.Object arg0) {
            Caffeine.Jni.JMethod method = equals_mid1;
            UnroutedBatch self = this;
            bool result;
            object[] args = new object[1];
            args[0] = arg0;
            result = method.CallBoolean((Caffeine.Jni.JObject)self, args);
            return result;
        }
    }
}
