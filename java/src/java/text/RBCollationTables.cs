/*
 * An internal wrapper over Java's rule-based collation tables. The constructor builds a Java
 * instance from a rules string and an int. The three instance methods read back the rules and two
 * boolean flags by calling Java methods on that instance.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using Caffeine.JniInternal;
using Caffeine.Mono.Internal;
using NativeArgs = Caffeine.JniInternal.NativeInvocationArguments;

namespace java.text {
    internal sealed class RBCollationTables : global::java.lang.Object {
        private static readonly global::Caffeine.Jni.JClass clazz;
        
        protected RBCollationTables(JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public RBCollationTables(JObject other) : base(other) {}

        /// <summary>
        /// Resolves the class, its (String, int) constructor and the three getters once, before the
        /// first instance is created.
        /// </summary>
        static RBCollationTables() {
            clazz = JClass.ForName("java/text/RBCollationTables");

            ctor0 = clazz.GetConstructor(@"(Ljava/lang/String;I)V");
            getRules_mid0 = clazz.GetMethod(@"getRules", @"()Ljava/lang/String;");
            isFrenchSec_mid1 = clazz.GetMethod(@"isFrenchSec", @"()Z");
            isSEAsianSwapping_mid2 = clazz.GetMethod(@"isSEAsianSwapping", @"()Z");

        }

        public static JClass JClass => clazz;

        /// <summary>
        /// The int is boxed to object so that it travels in the params array next to the string.
        /// </summary>
        public RBCollationTables(global::java.lang.String arg0, int arg1) : base(ctor0, arg0, (object)arg1) {}
        
        private static readonly JConstructor ctor0;
        
        private static readonly JMethod getRules_mid0;
        public global::java.lang.String getRules()
            => new global::java.lang.String(getRules_mid0.CallObject(this));

        private static readonly JMethod isFrenchSec_mid1;
        public bool isFrenchSec()
            => isFrenchSec_mid1.CallBoolean(this);

        private static readonly JMethod isSEAsianSwapping_mid2;
        public bool isSEAsianSwapping()
            => isSEAsianSwapping_mid2.CallBoolean(this);

    }
}
