/*
 * Internal wrapper for java/lang/StringValue that resolves only the class handle. It looks up no
 * constructors or methods, so instances come only from existing Java references or from
 * subclasses.
 */
#region

using Caffeine.Jni;

#endregion

namespace java.lang
{
    internal class StringValue : Object
    {
        private static readonly JClass clazz;

        static StringValue()
        {
            clazz = JClass.ForName("java/lang/StringValue");
        }

        protected StringValue(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        public StringValue(JObject other)
            : base(other)
        {
        }


        public static JClass JClass
        {
            get { return clazz; }
        }
    }
}
