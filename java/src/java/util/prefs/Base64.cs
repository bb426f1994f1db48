/*
 * Internal wrapper for a Java helper class in java.util.prefs whose only bound member is its
 * static main entry point. main passes a Java string array with a null target, since the Java
 * method is static.
 */
using System;
using Caffeine.Jni;

namespace java.util.prefs
{
    internal class Base64 : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod main_mid0;

        static Base64()
        {
            clazz = JClass.ForName("java/util/prefs/Base64");
            main_mid0 = clazz.GetStaticMethod("main", "([Ljava/lang/String;)V");

        }
        protected Base64(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public Base64(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }

        public static void main(java.lang.String[] arg0)
        {
            main_mid0.CallVoid(null, arg0);
        }
    }
}
