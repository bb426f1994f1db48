/*
 * Wraps an existing Java object that implements Externalizable so C# code can call its two methods
 * over JNI. The handles are looked up on the interface itself. Because the only constructor takes
 * an existing reference, this type never creates Java objects.
 */
namespace java.io {
    public sealed class ExternalizableJNIImpl : java.lang.Object, Externalizable, Serializable {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod readExternal_mid0;
        private static readonly Caffeine.Jni.JMethod writeExternal_mid1;

        static ExternalizableJNIImpl() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/Externalizable");
            readExternal_mid0 = clazz.GetMethod("readExternal", "(Ljava/io/ObjectInput;)V");
            writeExternal_mid1 = clazz.GetMethod("writeExternal", "(Ljava/io/ObjectOutput;)V");
        }

        public ExternalizableJNIImpl(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        /// <summary>
        /// Passes the ObjectInput wrapper as the single argument of "(Ljava/io/ObjectInput;)V".
        /// </summary>
        public void readExternal(ObjectInput arg0) {
            readExternal_mid0.CallVoid(this, new object[] { arg0 });
        }

        public void writeExternal(ObjectOutput arg0) {
            writeExternal_mid1.CallVoid(this, new object[] { arg0 });
        }
    }
}
