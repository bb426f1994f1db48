/*
 * Gives a concrete C# wrapper for Java ValueSimpleTypeBase references whose actual subclass has no
 * C# wrapper of its own. It resolves getValueString against the base Java class and calls it on
 * the wrapped object.
 */
namespace com.dormeto.mxi.ws.router {
    public sealed class ValueSimpleTypeBaseJNIImpl : ValueSimpleTypeBase {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod getValueString_mid0;
        static ValueSimpleTypeBaseJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("com/dormeto/mxi/ws/router/ValueSimpleTypeBase");
            getValueString_mid0 = clazz.GetMethod("getValueString", "()Ljava/lang/String;");
        }
        public ValueSimpleTypeBaseJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }
        public override java.lang.String getValueString() {
            java.lang.String result = new java.lang.String(getValueString_mid0.CallObject((Caffeine.Jni.JObject)this, new object[0]));
            return result;
        }
    }
}
