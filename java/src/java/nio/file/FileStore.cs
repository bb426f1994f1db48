/*
 * Models Java's java.nio.file.FileStore as an abstract C# proxy. The static constructor resolves
 * the class and ten method handles by name and JNI descriptor. Every instance method here is
 * abstract, however, so the Java calls are made by a subclass. FileStoreJNIImpl resolves its own
 * copies of these handles and forwards each member to Java.
 */
using System;
using Caffeine.Jni;
using Caffeine.Extension;
namespace java.nio.file {
    public abstract class FileStore: java.lang.Object {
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
        static FileStore() {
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
        /// A subclass can create a new Java object through its own constructor handle, while the
        /// JObject constructor wraps one that already exists.
        /// </summary>
        protected FileStore(JConstructor ctr, params object[] args): base(ctr, args) {}
        public FileStore(JObject other): base(other) {}
        public new static JClass JClass {
            get {
                return clazz;
            }
        }
        public abstract java.lang.String name();
        public abstract java.lang.String type();
        public abstract bool isReadOnly();
        /// <summary>
        /// The space queries return Java long byte counts, which JNI's J type carries as a 64-bit
        /// value matching C# long.
        /// </summary>
        public abstract long getTotalSpace();
        public abstract long getUsableSpace();
        public abstract java.lang.Object getAttribute(java.lang.String arg0);
        public abstract attribute.FileStoreAttributeView getFileStoreAttributeView(java.lang.Class arg0);
        public abstract long getUnallocatedSpace();
        /// <summary>
        /// The two overloads check view support either by a Class object or by a view name string,
        /// matching the two Java descriptors.
        /// </summary>
        public abstract bool supportsFileAttributeView(java.lang.Class arg0);
        public abstract bool supportsFileAttributeView(java.lang.String arg0);
    }
}
