/*
 * Exposes the Java enum java/sql/RowIdLifetime to C#. The static constructor resolves the class
 * and its two static methods once, by name and JNI descriptor. values and valueOf then call
 * through those cached handles and wrap what Java returns.
 */
using System;
using Caffeine.Jni;

namespace java.sql {
    public sealed class RowIdLifetime : java.lang.Enum {
        private static readonly JClass clazz;
        private static readonly JMethod values_mid0;
        private static readonly JMethod valueOf_mid1;
        static RowIdLifetime() {
            clazz = JClass.ForName("java/sql/RowIdLifetime");
            values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/sql/RowIdLifetime;");
            valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/sql/RowIdLifetime;");
        }

        private RowIdLifetime(JConstructor ctr, params object[] args) : base(ctr, args) { }
        public RowIdLifetime(JObject other) : base(other) { }
        public static JClass JClass { get { return clazz; } }
        public static RowIdLifetime[] values() { JObject _ref0 = values_mid0.CallObject((JObject) null); JObjectArray _refArray0 = new JObjectArray(_ref0); return (RowIdLifetime[]) _refArray0.Elements; }
        /// <summary>
        /// The Java method is static, so a null target is passed. Java rejects a name that matches
        /// no constant.
        /// </summary>
        public static RowIdLifetime valueOf(java.lang.String arg0) { JMethod _m1 = valueOf_mid1; RowIdLifetime _res; var _args = new object[1]; _args[0] = arg0; _res = new RowIdLifetime(_m1.CallObject((JObject) null, _args)); return _res; }
    }
}
