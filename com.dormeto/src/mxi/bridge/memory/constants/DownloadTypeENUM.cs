/*
 * Wraps a Java enum so .NET code can call it. The static constructor looks up the Java class and
 * five method IDs once, by name and JNI descriptor, and every member then calls through those IDs.
 * The static lookups (get by int code, values, valueOf by name) return new wrappers around the
 * Java constants. getCode and getDesc read from the one constant a wrapper holds.
 */
namespace mxi.bridge.memory.constants {
    using Caffeine.Jni;
    public sealed class DownloadTypeENUM : java.lang.Enum {
        static readonly JClass clazz;
        static readonly JMethod get_mid0;
        static readonly JMethod values_mid1;
        static readonly JMethod valueOf_mid2;
        static readonly JMethod getCode_mid3;
        static readonly JMethod getDesc_mid4;
        static DownloadTypeENUM() {
            // The path uses slashes, the JNI form of a class name. All method IDs below are
            // resolved against this class, so it must be set first.
            clazz = JClass.ForName("mxi/bridge/memory/constants/DownloadTypeENUM");
            // The descriptor (I) takes a Java int, which matches the C# int parameter of get.
            get_mid0 = clazz.GetStaticMethod("get", "(I)Lmxi/bridge/memory/constants/DownloadTypeENUM;");
            values_mid1 = clazz.GetStaticMethod("values", "()[Lmxi/bridge/memory/constants/DownloadTypeENUM;");
            valueOf_mid2 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lmxi/bridge/memory/constants/DownloadTypeENUM;");
            getCode_mid3 = clazz.GetMethod("getCode", "()I");
            getDesc_mid4 = clazz.GetMethod("getDesc", "()Ljava/lang/String;");
        }
        protected DownloadTypeENUM(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public DownloadTypeENUM(JObject other) : base(other) {
        }
        public static JClass JClass {
            get {
                return (clazz);
            }
        }
        public static DownloadTypeENUM get(int arg0) {
            DownloadTypeENUM RET;
            // get is a static Java method, so no instance is passed, only the code.
            RET = new DownloadTypeENUM(get_mid0.CallObject(null, arg0));
            return (RET);
        }
        public static DownloadTypeENUM[] values() {
            DownloadTypeENUM[] RET;
            // JObjectArray wraps the returned Java array, and its Elements are cast to the typed
            // wrapper array.
            RET = ((DownloadTypeENUM[])new JObjectArray(values_mid1.CallObject(null)).Elements);
            return (RET);
        }
        public static DownloadTypeENUM valueOf(java.lang.String arg0) {
            DownloadTypeENUM RET;
            RET = new DownloadTypeENUM(valueOf_mid2.CallObject(null, arg0));
            return (RET);
        }
        public int getCode() {
            int RET;
            RET = getCode_mid3.CallInt(this);
            return (RET);
        }
        public java.lang.String getDesc() {
            java.lang.String RET;
            RET = new java.lang.String(getDesc_mid4.CallObject(this));
            return (RET);
        }
    }
}
