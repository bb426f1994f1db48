/*
 * Wraps Java's IllegalFormatWidthException, caching its int constructor and both getters once in
 * the static constructor, so each call only forwards to the wrapped Java object.
 */
using Caffeine.Jni;

namespace java.util
{
    public class IllegalFormatWidthException : IllegalFormatException
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod getWidth_mid0;
        private static readonly JMethod getMessage_mid1;
        public static JClass JClass
        {
            get { return clazz; }
        }
        static IllegalFormatWidthException()
        {
            clazz = JClass.ForName("java/util/IllegalFormatWidthException");
            ctor0 = clazz.GetConstructor("(I)V");
            getWidth_mid0 = clazz.GetMethod("getWidth", "()I");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }
        /// <summary>
        /// The int goes to the Java constructor as the width; for example, constructing with 5
        /// makes getWidth() return 5.
        /// </summary>
        public IllegalFormatWidthException(int arg0) : base(ctor0, arg0) { }
        protected IllegalFormatWidthException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public IllegalFormatWidthException(JObject other) : base(other) { }
        public virtual int getWidth()
        {
            var _method = getWidth_mid0;
            var _self = this;
            int _result;
            _result = _method.CallInt(_self);
            return _result;
        }
        /// <summary>
        /// Overrides getMessage to call the handle looked up on IllegalFormatWidthException, then
        /// wraps the returned reference in java.lang.String.
        /// </summary>
        public override java.lang.String getMessage()
        {
            var _method = getMessage_mid1;
            var _self = this;
            java.lang.String _result;
            _result = new java.lang.String(_method.CallObject(_self));
            return _result;
        }
    }
}
