/*
 * Wraps a Java exception that carries an element and an extra argument. The public constructor
 * passes both to the Java constructor resolved from its descriptor. The two getters call back into
 * the Java object and wrap each returned reference in a new C# object.
 */
using Caffeine.Jni;

namespace javax.lang.model.element
{
    public class UnknownElementException : javax.lang.model.UnknownEntityException
    {
        private static readonly JClass clazz = JClass.ForName("javax/lang/model/element/UnknownElementException");
        /// <summary>
        /// Static initializers run in textual order, so clazz must stay declared above this
        /// constructor lookup and the method lookups, since they all read it.
        /// </summary>
        private static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljavax/lang/model/element/Element;Ljava/lang/Object;)V");
        private static readonly JMethod getArgument_mid0 = clazz.GetMethod("getArgument", "()Ljava/lang/Object;");
        private static readonly JMethod getUnknownElement_mid1 = clazz.GetMethod("getUnknownElement", "()Ljavax/lang/model/element/Element;");
        public UnknownElementException(global::javax.lang.model.element.Element arg0, global::java.lang.Object arg1) : base(ctor0, arg0, arg1) { }
        protected UnknownElementException(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public UnknownElementException(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        public virtual global::java.lang.Object getArgument()
        {
            return new global::java.lang.Object(getArgument_mid0.CallObject(this));
        }
        public virtual global::javax.lang.model.element.Element getUnknownElement()
        {
            // The result is wrapped in ElementJNIImpl rather than Element, and a new wrapper is
            // made on every call.
            return new global::javax.lang.model.element.ElementJNIImpl(getUnknownElement_mid1.CallObject(this));
        }
    }
}
