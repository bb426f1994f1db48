/*
 * A concrete, sealed wrapper for ResourceBundle references that come back from Java. It implements
 * getKeys by calling Java's getKeys and wrapping the result in EnumerationJNIImpl.
 */
using Caffeine.Jni;
using java.lang;

namespace java.util {
    public sealed class ResourceBundleJNIImpl : ResourceBundle {
        static readonly JClass clazz = JClass.ForName ("java/util/ResourceBundle");
        static readonly JMethod getKeys_mid11 = clazz.GetMethod ("getKeys", "()Ljava/util/Enumeration;");

        public ResourceBundleJNIImpl (JObject other) : base (other)
        {}

        public override Enumeration getKeys ()
        {
            return new EnumerationJNIImpl (getKeys_mid11.CallObject(this));
        }
    }
}
