/*
 * Wraps a Java Tool for C#. The static constructor caches the interface and its run and
 * getSourceVersions method handles, and each wrapper method invokes one of them on this object.
 */
using System;
using Caffeine.Jni;

namespace javax.tools
{
    public sealed class ToolJNIImpl : java.lang.Object, Tool
    {
        private static readonly JClass clazz;
        private static readonly JMethod run_mid0;
        private static readonly JMethod getSourceVersions_mid1;
        static ToolJNIImpl()
        {
            clazz = JClass.ForName("javax/tools/Tool");
            run_mid0 = clazz.GetMethod("run", "(Ljava/io/InputStream;Ljava/io/OutputStream;Ljava/io/OutputStream;[Ljava/lang/String;)I");
            getSourceVersions_mid1 = clazz.GetMethod("getSourceVersions", "()Ljava/util/Set;");
        }

        public ToolJNIImpl(JObject other) : base(other) { }
        public static JClass JClass {
            get { return clazz; }
        }

        public int run(java.io.InputStream arg0, java.io.OutputStream arg1, java.io.OutputStream arg2, java.lang.String[] arg3)
        {
            // The four arguments go into the object array in descriptor order: the input stream,
            // the two output streams, then the String array. The Java int result comes back
            // through CallInt.
            int __ret = run_mid0.CallInt (this, new object[]{arg0, arg1, arg2, arg3});
            return __ret;
        }

        public java.util.Set getSourceVersions()
        {
            java.util.Set __ret = new java.util.SetJNIImpl(getSourceVersions_mid1.CallObject (this, new object[]{}));
            return __ret;
        }
    }
}
