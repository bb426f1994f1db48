/*
 * Wraps java.sql.Timestamp as a subclass of the java.util.Date wrapper. It either creates a Java
 * instance through one of two cached constructor handles or wraps an existing reference.
 */
using Caffeine.Jni;

namespace java.sql
{
    public partial class Timestamp : java.util.Date
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0, ctor1;

        /// <summary>
        /// The seven ints match the (IIIIIII)V constructor, and each one is boxed to object for the
        /// argument array.
        /// </summary>
        public Timestamp(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5, int arg6): base(ctor0, (object)arg0, (object)arg1, (object)arg2, (object)arg3, (object)arg4, (object)arg5, (object)arg6) {}
        public Timestamp(long arg0): base(ctor1, (object)arg0) {}

        protected Timestamp(JConstructor ctr, params object[] args) : base(ctr, args) {}

        public Timestamp(JObject other) : base(other) {}

        public static JClass JClass => clazz;
    }
}
