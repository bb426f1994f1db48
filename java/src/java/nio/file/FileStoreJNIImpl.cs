/*
 * Concrete FileStore that forwards each abstract member to the Java FileStore object it wraps. Its
 * static constructor resolves its own copies of the class and method handles, all against
 * java/nio/file/FileStore. Methods without arguments call their handle directly. Methods with one
 * argument first pack it into a one-element object array and pass this as the receiver. Object
 * results are wrapped in new proxy objects, and boolean and long results are returned unchanged.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio.file {
    public sealed class FileStoreJNIImpl: FileStore {
        private static readonly JClass clazz;
        private static readonly JMethod name_mid0;
        private static readonly JMethod type_mid1;
        private static readonly JMethod isReadOnly_mid2;
        private static readonly JMethod getTotalSpace_mid3;
        private static readonly JMethod getUsableSpace_mid4;
        private static readonly JMethod getAttribute_mid5;
        private static readonly JMethod getFileStoreAttributeView_mid6;
        private static readonly JMethod getUnallocatedSpace_mid7;
        private static readonly JMethod supportsFileAttributeView_mid8;
        private static readonly JMethod supportsFileAttributeView_mid9;
        static FileStoreJNIImpl() {
            clazz = JClass.ForName("java/nio/file/FileStore");
            name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
            type_mid1 = clazz.GetMethod("type", "()Ljava/lang/String;");
            isReadOnly_mid2 = clazz.GetMethod("isReadOnly", "()Z");
            getTotalSpace_mid3 = clazz.GetMethod("getTotalSpace", "()J");
            getUsableSpace_mid4 = clazz.GetMethod("getUsableSpace", "()J");
            getAttribute_mid5 = clazz.GetMethod("getAttribute", "(Ljava/lang/String;)Ljava/lang/Object;");
            getFileStoreAttributeView_mid6 = clazz.GetMethod("getFileStoreAttributeView", "(Ljava/lang/Class;)Ljava/nio/file/attribute/FileStoreAttributeView;");
            getUnallocatedSpace_mid7 = clazz.GetMethod("getUnallocatedSpace", "()J");
            supportsFileAttributeView_mid8 = clazz.GetMethod("supportsFileAttributeView", "(Ljava/lang/Class;)Z");
            supportsFileAttributeView_mid9 = clazz.GetMethod("supportsFileAttributeView", "(Ljava/lang/String;)Z");
        }
        /// <summary>
        /// The only constructor wraps a Java FileStore reference that already exists, which is why
        /// no constructor handle is resolved here.
        /// </summary>
        public FileStoreJNIImpl(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
        /// <summary>
        /// Returns a new java.lang.String wrapper on each call, around the reference Java returns.
        /// </summary>
        public override java.lang.String name() {
            var a = new java.lang.String(name_mid0.CallObject(this));
            return a;
        }
        public override java.lang.String type() {
            var a = new java.lang.String(type_mid1.CallObject(this));
            return a;
        }
        public override bool isReadOnly() {
            var a = isReadOnly_mid2.CallBoolean(this);
            return a;
        }
        /// <summary>
        /// JNI's J type is 64-bit, so the value maps straight to C# long with no narrowing.
        /// </summary>
        public override long getTotalSpace() {
            var a = getTotalSpace_mid3.CallLong(this);
            return a;
        }
        public override long getUsableSpace() {
            var a = getUsableSpace_mid4.CallLong(this);
            return a;
        }
        /// <summary>
        /// Passes the attribute name in a one-element argument array. The result is wrapped as a
        /// plain java.lang.Object whatever its Java type, so callers have to convert it themselves.
        /// </summary>
        public override java.lang.Object getAttribute(java.lang.String arg0) {
            JMethod c = getAttribute_mid5;
            JObject d = (JObject) this;
            java.lang.Object a;
            var b = new object[1];
            b[0] = arg0;
            a = new java.lang.Object(c.CallObject(d, b));
            return a;
        }
        /// <summary>
        /// The Class argument selects the view type on the Java side. The returned reference is
        /// wrapped in the concrete FileStoreAttributeViewJNIImpl proxy and handed back as
        /// FileStoreAttributeView.
        /// </summary>
        public override attribute.FileStoreAttributeView getFileStoreAttributeView(java.lang.Class arg0) {
            JMethod c = getFileStoreAttributeView_mid6;
            JObject d = (JObject) this;
            attribute.FileStoreAttributeView a;
            var b = new object[1];
            b[0] = arg0;
            a = new attribute.FileStoreAttributeViewJNIImpl(c.CallObject(d, b));
            return a;
        }
        public override long getUnallocatedSpace() {
            var a = getUnallocatedSpace_mid7.CallLong(this);
            return a;
        }
        /// <summary>
        /// Uses the (Class) descriptor handle. The String overload below differs only in which
        /// handle it calls.
        /// </summary>
        public override bool supportsFileAttributeView(java.lang.Class arg0) {
            JMethod c = supportsFileAttributeView_mid8;
            JObject d = (JObject) this;
            bool a;
            var b = new object[1];
            b[0] = arg0;
            a = c.CallBoolean(d, b);
            return a;
        }
        public override bool supportsFileAttributeView(java.lang.String arg0) {
            JMethod c = supportsFileAttributeView_mid9;
            JObject d = (JObject) this;
            bool a;
            var b = new object[1];
            b[0] = arg0;
            a = c.CallBoolean(d, b);
            return a;
        }
    }
}
