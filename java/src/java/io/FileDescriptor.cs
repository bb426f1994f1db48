/*
 * Wraps the Java java.io.FileDescriptor class. The static constructor resolves the class and its
 * handles once, and each wrapper method forwards to the matching Java method on the wrapped
 * object.
 */
using System;
using Caffeine.Jni;

namespace java.io {

    public sealed class FileDescriptor: java.lang.Object {
        private static readonly JClass clazz;
        /// <summary>
        /// Runs before the type is first used. "()V" is the no-argument constructor and "()Z" is a
        /// method returning boolean.
        /// </summary>
        static FileDescriptor() {   
            clazz = JClass.ForName("java/io/FileDescriptor");
            ctor0 = clazz.GetConstructor("()V");
            sync_mid0 = clazz.GetMethod("sync", "()V");
            valid_mid1 = clazz.GetMethod("valid", "()Z");
        }
        public FileDescriptor(): base(ctor0){ }
        protected FileDescriptor(JConstructor ctr, params object[] args): base(ctr, args){ }
        public FileDescriptor(JObject other): base(other){ }
        public static JClass JClass{
            get {
                return clazz;
            }
        }

        public void sync() {
            sync_mid0.CallVoid((JObject)this);
        }

        public bool valid() {
            bool r = valid_mid1.CallBoolean((JObject)this);
            return r;
        }

        private static readonly JConstructor ctor0;
        private static readonly JMethod sync_mid0;
        private static readonly JMethod valid_mid1;


    }
}
