/*
 * Wraps a Java class for C# callers with no methods of its own: it only resolves the class handle
 * and passes constructor arguments to its base.
 */
using Caffeine.Jni;

namespace java.util
{
    internal class TaskQueue : java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("java/util/TaskQueue");
        protected TaskQueue(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public TaskQueue(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
    }
}
