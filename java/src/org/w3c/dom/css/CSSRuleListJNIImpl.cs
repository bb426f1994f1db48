/*
 * Exposes a Java CSSRuleList to C# through JNI as a count plus indexed access. Both methods use
 * IDs resolved once in the static constructor and shared by every instance.
 */
using System;
using Caffeine.Jni;
namespace org.w3c.dom.css {
    public sealed class CSSRuleListJNIImpl : java.lang.Object, CSSRuleList {
        static readonly JClass clazz;
        static readonly JMethod getLength_mid0;
        static readonly JMethod item_mid1;
        static CSSRuleListJNIImpl() {
            clazz = JClass.ForName("org/w3c/dom/css/CSSRuleList");
            getLength_mid0 = clazz.GetMethod("getLength","()I");
            item_mid1 = clazz.GetMethod("item","(I)Lorg/w3c/dom/css/CSSRule;");
        }
        public CSSRuleListJNIImpl(JObject other)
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
        public CSSRule item(int arg0) {
            // The index is not checked here and goes straight to Java; each rule returned is
            // wrapped in a new CSSRuleJNIImpl.
            CSSRuleJNIImpl __return = new CSSRuleJNIImpl(item_mid1.CallObject(this, arg0));
            return __return;
        }
    }
}
