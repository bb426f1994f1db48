/*
 * Exposes to C# any Java object that implements java.rmi.server.RemoteRef. The static constructor
 * resolves ten method handles on the RemoteRef interface, so calls dispatch to the wrapped
 * object's own implementation. Each method forwards its arguments to Java. Where a reference comes
 * back, it is wrapped in a new C# object: a plain Object, a java.lang.String or a
 * RemoteCallJNIImpl. The class can only wrap an existing reference, and nothing here creates a
 * Java object.
 */
using Caffeine.Jni;
using java.io;
using java.lang;
using java.lang.reflect;
using java.rmi;
namespace java.rmi.server {
    public sealed class RemoteRefJNIImpl : Object, RemoteRef {
        private static readonly JClass clazz;
        public static readonly long serialVersionUID;
        private static readonly JMethod invoke_mid0;
        private static readonly JMethod invoke_mid1;
        private static readonly JMethod done_mid2;
        private static readonly JMethod getRefClass_mid3;
        private static readonly JMethod newCall_mid4;
        private static readonly JMethod remoteEquals_mid5;
        private static readonly JMethod remoteHashCode_mid6;
        private static readonly JMethod remoteToString_mid7;
        private static readonly JMethod readExternal_mid8;
        private static readonly JMethod writeExternal_mid9;
        static RemoteRefJNIImpl() {
            serialVersionUID = 3632638527362204081L;
            clazz = JClass.ForName("java/rmi/server/RemoteRef");
            // The two invoke overloads are told apart only by descriptor. This one takes a
            // RemoteCall and returns void. The next takes the remote target, a reflected Method,
            // an argument array and a long, and returns an Object.
            invoke_mid0 = clazz.GetMethod("invoke", "(Ljava/rmi/server/RemoteCall;)V");
            invoke_mid1 = clazz.GetMethod("invoke", "(Ljava/rmi/Remote;Ljava/lang/reflect/Method;[Ljava/lang/Object;J)Ljava/lang/Object;");
            done_mid2 = clazz.GetMethod("done", "(Ljava/rmi/server/RemoteCall;)V");
            getRefClass_mid3 = clazz.GetMethod("getRefClass", "(Ljava/io/ObjectOutput;)Ljava/lang/String;");
            newCall_mid4 = clazz.GetMethod("newCall", "(Ljava/rmi/server/RemoteObject;[Ljava/rmi/server/Operation;IJ)Ljava/rmi/server/RemoteCall;");
            remoteEquals_mid5 = clazz.GetMethod("remoteEquals", "(Ljava/rmi/server/RemoteRef;)Z");
            remoteHashCode_mid6 = clazz.GetMethod("remoteHashCode", "()I");
            remoteToString_mid7 = clazz.GetMethod("remoteToString", "()Ljava/lang/String;");
            readExternal_mid8 = clazz.GetMethod("readExternal", "(Ljava/io/ObjectInput;)V");
            writeExternal_mid9 = clazz.GetMethod("writeExternal", "(Ljava/io/ObjectOutput;)V");
        }
        public RemoteRefJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }
        public void invoke(RemoteCall arg0) {
            invoke_mid0.CallVoid(this, arg0);
        }
        /// <summary>
        /// The result is wrapped as a plain java.lang.Object, so a caller that needs a more
        /// specific type has to wrap the reference again.
        /// </summary>
        public Object invoke(Remote arg0, Method arg1, Object[] arg2, long arg3) {
            Object ret = new Object(invoke_mid1.CallObject(this, arg0, arg1, arg2, arg3));
            return ret;
        }
        public void done(RemoteCall arg0) {
            done_mid2.CallVoid(this, arg0);
        }
        public java.lang.String getRefClass(ObjectOutput arg0) {
            java.lang.String ret = new java.lang.String(getRefClass_mid3.CallObject(this, arg0));
            return ret;
        }
        /// <summary>
        /// arg1 is an Operation array, and arg2 and arg3 are the int and long named by IJ in the
        /// descriptor. The returned call is wrapped as RemoteCallJNIImpl, so it can be passed to
        /// invoke(RemoteCall) and done(RemoteCall).
        /// </summary>
        public RemoteCall newCall(RemoteObject arg0, Operation[] arg1, int arg2, long arg3) {
            RemoteCall ret = new RemoteCallJNIImpl(newCall_mid4.CallObject(this, arg0, arg1, arg2, arg3));
            return ret;
        }
        public bool remoteEquals(RemoteRef arg0) {
            bool ret = remoteEquals_mid5.CallBoolean(this, arg0);
            return ret;
        }
        public int remoteHashCode() {
            int ret = remoteHashCode_mid6.CallInt(this);
            return ret;
        }
        public java.lang.String remoteToString() {
            java.lang.String ret = new java.lang.String(remoteToString_mid7.CallObject(this));
            return ret;
        }
        /// <summary>
        /// readExternal and writeExternal pass the stream wrappers straight to Java, so the wrapped
        /// Java object reads or writes its own serialized form.
        /// </summary>
        public void readExternal(ObjectInput arg0) {
            readExternal_mid8.CallVoid(this, arg0);
        }
        public void writeExternal(ObjectOutput arg0) {
            writeExternal_mid9.CallVoid(this, arg0);
        }
    }
}
