/*
 * Holds only the Java OutputKeys class handle. Unlike the sealed wrappers, this class is open to
 * subclassing, and its protected constructor hands a Java constructor and its arguments to the
 * base.
 */
using System;
using Caffeine.Jni;
namespace javax.xml.transform {
    public class OutputKeys : java.lang.Object {
        static readonly JClass clazz;
        static OutputKeys() {
            clazz = JClass.ForName("javax/xml/transform/OutputKeys");
        }
        protected OutputKeys(JConstructor ctr, params object[] args)
        : base(ctr, args) {}
        public OutputKeys(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
