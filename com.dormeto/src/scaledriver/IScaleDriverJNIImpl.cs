/*
 * Lets C# code drive a Java scale driver through its IScaleDriver interface. Every method forwards
 * to the Java object using a handle resolved once from the interface, and calls that return
 * responses wrap the Java result in ResponseBatch. A driver can be opened, checked with isOpen,
 * and closed. It exchanges Instruction objects for ResponseBatch results either in one
 * sendAndReceive call or through send followed by receive. The wrapper keeps no state of its own
 * and checks no call order, leaving that to the Java driver.
 */
using System;
using Caffeine.Jni;
using com.dormeto.mxi.ws.router;

namespace com.dormeto.scaledriver {
    public sealed class IScaleDriverJNIImpl : java.lang.Object, com.dormeto.scaledriver.IScaleDriver, java.io.Closeable, java.lang.AutoCloseable {
        private static readonly JClass clazz;
        private static readonly JMethod open_mid0;
        private static readonly JMethod isOpen_mid1;
        private static readonly JMethod sendAndReceive_mid2;
        private static readonly JMethod sendAndReceive_mid3;
        private static readonly JMethod getScaleVersion_mid4;
        private static readonly JMethod checkResponseOk_mid5;
        private static readonly JMethod send_mid6;
        private static readonly JMethod receive_mid7;
        private static readonly JMethod getScaleType_mid8;
        private static readonly JMethod close_mid9;
        static IScaleDriverJNIImpl() {
            // The handles come from the interface rather than a concrete class, so they apply to
            // whatever Java implementation the wrapped object is.
            clazz = JClass.ForName("com/dormeto/scaledriver/IScaleDriver");
            open_mid0 = clazz.GetMethod("open", "()V");
            isOpen_mid1 = clazz.GetMethod("isOpen", "()Z");
            sendAndReceive_mid2 = clazz.GetMethod("sendAndReceive", "(Lcom/dormeto/mxi/ws/router/Instruction;)Lcom/dormeto/mxi/ws/router/ResponseBatch;");
            // This second overload adds a CommandState argument, and only their descriptors tell
            // the two overloads apart.
            sendAndReceive_mid3 = clazz.GetMethod("sendAndReceive", "(Lcom/dormeto/mxi/ws/router/Instruction;Lcom/dormeto/scaledriver/CommandState;)Lcom/dormeto/mxi/ws/router/ResponseBatch;");
            getScaleVersion_mid4 = clazz.GetMethod("getScaleVersion", "()Ljava/lang/String;");
            checkResponseOk_mid5 = clazz.GetMethod("checkResponseOk", "(Lcom/dormeto/mxi/ws/router/Batch;)Z");
            send_mid6 = clazz.GetMethod("send", "(Lcom/dormeto/mxi/ws/router/Instruction;Lcom/dormeto/scaledriver/CommandState;)V");
            receive_mid7 = clazz.GetMethod("receive", "(Lcom/dormeto/scaledriver/CommandState;)Lcom/dormeto/mxi/ws/router/ResponseBatch;");
            getScaleType_mid8 = clazz.GetMethod("getScaleType", "()Ljava/lang/String;");
            close_mid9 = clazz.GetMethod("close", "()V");
        }

        /** <summary> JNI wrapper implementation </summary>
		* @param other Another object to be wrapped.
		*/
        public IScaleDriverJNIImpl(JObject other) : 
                base(other) {
        }

        /** <summary> Gets the java.lang.Class corresponding to the wrapped 
		* java type. </summary>
		*/
        public new static JClass JClass {get {return clazz;}}

        public void open() {
            open_mid0.CallVoid((JObject) this, new object[] {});
        }

        public bool isOpen() {
            bool __ret = isOpen_mid1.CallBoolean((JObject) this, new object[] {});
            return __ret;
        }

        public ResponseBatch sendAndReceive(Instruction arg0) {
            try {
                ResponseBatch __ret = new ResponseBatch(
                        sendAndReceive_mid2.CallObject((JObject) this, new object[] {arg0}));
                return __ret;
            } catch (System.NullReferenceException) {
                return null;
            }
        }

        public ResponseBatch sendAndReceive(Instruction arg0, CommandState arg1) {
            try {
                ResponseBatch __ret = new ResponseBatch(
                        sendAndReceive_mid3.CallObject((JObject) this, new object[] {arg0, arg1}));
                return __ret;
            } catch (System.NullReferenceException) {
                return null;
            }
        }

        public java.lang.String getScaleVersion() {
            java.lang.String __ret = new java.lang.String(
                    getScaleVersion_mid4.CallObject((JObject) this, new object[] {}));
            return __ret;
        }

        /// <summary>
        /// Takes a Batch rather than a ResponseBatch, and the verdict on whether the response is
        /// acceptable comes entirely from the Java driver.
        /// </summary>
        public bool checkResponseOk(Batch arg0) {
            bool __ret = checkResponseOk_mid5.CallBoolean((JObject) this, new object[] {arg0});
            return __ret;
        }

        /// <summary>
        /// Returns nothing, so the reply has to be obtained separately through receive, which also
        /// takes a CommandState.
        /// </summary>
        public void send(Instruction arg0, CommandState arg1) {
            send_mid6.CallVoid((JObject) this, new object[] {arg0, arg1});
        }

        public ResponseBatch receive(CommandState arg0) {
            try {
                ResponseBatch __ret = new ResponseBatch(
                        receive_mid7.CallObject((JObject) this, new object[] {arg0}));
                return __ret;
            } catch (System.NullReferenceException) {
                return null;
            }
        }

        public java.lang.String getScaleType() {
            java.lang.String __ret = new java.lang.String(
                    getScaleType_mid8.CallObject((JObject) this, new object[] {}));
            return __ret;
        }

        /// <summary>
        /// Forwards to the Java close required by Closeable and AutoCloseable, and releases nothing
        /// on the C# side.
        /// </summary>
        public void close() {
            close_mid9.CallVoid((JObject) this, new object[] {});
        }
    }
}
