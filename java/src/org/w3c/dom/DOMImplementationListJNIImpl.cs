/*
 * Lets C# read a Java DOMImplementationList through JNI: getLength returns the count and item
 * fetches one entry by index. Both calls use method IDs looked up once in the static constructor.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom {
    public sealed class DOMImplementationListJNIImpl : java.lang.Object, DOMImplementationList {
        static readonly JClass clazz;
        static readonly JMethod getLength_mid0;
        static readonly JMethod item_mid1;
        static DOMImplementationListJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/DOMImplementationList");
            getLength_mid0 = clazz.GetMethod("getLength","()I");
            item_mid1 = clazz.GetMethod("item","(I)Lorg/w3c/dom/DOMImplementation;");
        }
        public DOMImplementationListJNIImpl(JObject other)
        : base(other) {}
        public static JClass JClass {
            get {
                return clazz;
            }
        }
        public int getLength() {
            int __return = getLength_mid0.CallInt(this);
            return __return;
        }
        public DOMImplementation item(int arg0) {
            // No bounds check happens here; the index goes straight to Java as the int in the
            // descriptor, and each result is wrapped in a new DOMImplementationJNIImpl.
            DOMImplementationJNIImpl __return = new DOMImplementationJNIImpl(item_mid1.CallObject(this, arg0));
            return __return;
        }
    }
}
