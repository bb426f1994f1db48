/*
 * Binds the Java text normalizer to C#: each static member forwards to a static Java method
 * through a handle looked up once, when the type is first used. Form mirrors the Java enum of
 * normalization forms. A Form instance from values() or valueOf() is what normalize and
 * isNormalized take as their second argument. Calls pass null as the target because the Java
 * methods are static.
 */
using System;
using Caffeine;
using Caffeine.Jni;
using Caffeine.JniInternal;
using Caffeine.Mono.Internal;
using NativeArgs = Caffeine.JniInternal.NativeInvocationArguments;

namespace java.text {
    public sealed class Normalizer : global::java.lang.Object {
        public sealed class Form : global::java.lang.Enum {
            private static readonly global::Caffeine.Jni.JClass clazz;
            
            protected Form(JConstructor ctr, params object[] args) : base(ctr, args) {}
            
            public Form(JObject other) : base(other) {}

            /// <summary>
            /// Runs once before any Form member is used. The descriptors must match the Java
            /// signatures exactly, because each lookup is by both name and descriptor.
            /// </summary>
            static Form() {
                clazz = JClass.ForName("java/text/Normalizer$Form");

                values_mid0 = clazz.GetStaticMethod(@"values", @"()[Ljava/text/Normalizer$Form;");
                valueOf_mid1 = clazz.GetStaticMethod(@"valueOf", @"(Ljava/lang/String;)Ljava/text/Normalizer$Form;");

            }

            public static JClass JClass => clazz;

            private static readonly JMethod values_mid0;
            public static java.text.Normalizer.Form[] values() {
                // The returned Java array handle is wrapped so that its Elements can be
                // reinterpreted as Form[].
                var __array = new JObjectArray(values_mid0.CallObject(null));
                return (java.text.Normalizer.Form[])(object)__array.Elements;
            }

            private static readonly JMethod valueOf_mid1;
            /// <summary>
            /// Java's valueOf rejects any name that matches no enum constant.
            /// </summary>
            public static java.text.Normalizer.Form valueOf(global::java.lang.String arg0)
                => new java.text.Normalizer.Form(valueOf_mid1.CallObject(null, arg0));

        }


        private static readonly global::Caffeine.Jni.JClass clazz;
        
        protected Normalizer(JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public Normalizer(JObject other) : base(other) {}

        static Normalizer() {
            clazz = JClass.ForName("java/text/Normalizer");

            normalize_mid0 = clazz.GetStaticMethod(@"normalize", @"(Ljava/lang/CharSequence;Ljava/text/Normalizer$Form;)Ljava/lang/String;");
            isNormalized_mid1 = clazz.GetStaticMethod(@"isNormalized", @"(Ljava/lang/CharSequence;Ljava/text/Normalizer$Form;)Z");

        }

        public static JClass JClass => clazz;

        private static readonly JMethod normalize_mid0;
        /// <summary>
        /// The Java string result is wrapped in a new C# String object.
        /// </summary>
        public static global::java.lang.String normalize(global::java.lang.CharSequence arg0, java.text.Normalizer.Form arg1)
            => new global::java.lang.String(normalize_mid0.CallObject(null, arg0, arg1));

        private static readonly JMethod isNormalized_mid1;
        /// <summary>
        /// The trailing Z in this method's descriptor is a Java boolean, read back here as a C#
        /// bool.
        /// </summary>
        public static bool isNormalized(global::java.lang.CharSequence arg0, java.text.Normalizer.Form arg1)
            => isNormalized_mid1.CallBoolean(null, arg0, arg1);
    }
}
