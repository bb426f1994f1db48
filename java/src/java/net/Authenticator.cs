/*
 * Wraps the abstract Java network authenticator: the static constructor resolves the class, its
 * no-argument constructor and four static methods, and each C# static method calls its handle with
 * null as the target. setDefault installs the JVM-wide default authenticator, and the three
 * requestPasswordAuthentication overloads ask that default for credentials, differing in how much
 * of the request they describe. The nested enum wrapper resolves its own class and the enum's
 * values and valueOf methods in the same way.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.net
{
    public abstract class Authenticator : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod setDefault_mid0;
        private static readonly JMethod requestPasswordAuthentication_mid1;
        private static readonly JMethod requestPasswordAuthentication_mid2;
        private static readonly JMethod requestPasswordAuthentication_mid3;
        static Authenticator()
        {
            clazz = JClass.ForName("java/net/Authenticator");
            ctor0 = clazz.GetConstructor("()V");
            setDefault_mid0 = clazz.GetStaticMethod("setDefault", "(Ljava/net/Authenticator;)V");
            requestPasswordAuthentication_mid1 = clazz.GetStaticMethod("requestPasswordAuthentication", "(Ljava/lang/String;Ljava/net/InetAddress;ILjava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/net/PasswordAuthentication;");
            // This form adds the requesting URL and whether the request is for a server or a
            // proxy.
            requestPasswordAuthentication_mid2 = clazz.GetStaticMethod("requestPasswordAuthentication", "(Ljava/lang/String;Ljava/net/InetAddress;ILjava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/net/URL;Ljava/net/Authenticator$RequestorType;)Ljava/net/PasswordAuthentication;");
            // This form leads with the address and has no host name parameter.
            requestPasswordAuthentication_mid3 = clazz.GetStaticMethod("requestPasswordAuthentication", "(Ljava/net/InetAddress;ILjava/lang/String;Ljava/lang/String;Ljava/lang/String;)Ljava/net/PasswordAuthentication;");
        }
        public Authenticator() : base(ctor0)
        {
        }
        protected Authenticator(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public Authenticator(JObject other): base(other)
        {
        }
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// Java keeps this as the default for every later requestPasswordAuthentication call in the
        /// JVM, not just calls made through this wrapper.
        /// </summary>
        public static void setDefault(Authenticator arg0)
        {
            JMethod mid = setDefault_mid0; /* cached */
            mid.CallVoid(null, arg0);
        }

        /// <summary>
        /// Java consults the default installed by setDefault and returns null when none is set; its
        /// answer is wrapped in a new PasswordAuthentication.
        /// </summary>
        public static PasswordAuthentication requestPasswordAuthentication(java.lang.String arg0, InetAddress arg1, int arg2, java.lang.String arg3, java.lang.String arg4, java.lang.String arg5)
        {
            JMethod mid = requestPasswordAuthentication_mid1; /* cached */
            PasswordAuthentication result = new PasswordAuthentication(mid.CallObject(null, arg0, arg1, arg2, arg3, arg4, arg5));
            return result;
        }

        public static PasswordAuthentication requestPasswordAuthentication(java.lang.String arg0, InetAddress arg1, int arg2, java.lang.String arg3, java.lang.String arg4, java.lang.String arg5, URL arg6, Authenticator.RequestorType arg7)
        {
            JMethod mid = requestPasswordAuthentication_mid2; /* cached */
            PasswordAuthentication result = new PasswordAuthentication(mid.CallObject(null, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7));
            return result;
        }

        public static PasswordAuthentication requestPasswordAuthentication(InetAddress arg0, int arg1, java.lang.String arg2, java.lang.String arg3, java.lang.String arg4)
        {
            JMethod mid = requestPasswordAuthentication_mid3; /* cached */
            PasswordAuthentication result = new PasswordAuthentication(mid.CallObject(null, arg0, arg1, arg2, arg3, arg4));
            return result;
        }

        public sealed class RequestorType : java.lang.Enum
        {
            private static readonly JClass clazz;
            private static readonly JMethod values_mid0;
            private static readonly JMethod valueOf_mid1;
            static RequestorType()
            {
                // The dollar sign is how the JVM names a nested class, here the enum inside the
                // authenticator.
                clazz = JClass.ForName("java/net/Authenticator$RequestorType");
                values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/net/Authenticator$RequestorType;");
                valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/net/Authenticator$RequestorType;");
            }
            protected RequestorType(JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }

            public RequestorType(JObject other): base(other)
            {
            }
            public static JClass JClass { get { return clazz; } }
            /// <summary>
            /// Java returns a new array of the constants on each call, which is read through
            /// JObjectArray and cast to the wrapper array type.
            /// </summary>
            public static Authenticator.RequestorType[] values()
            {
                JMethod mid = values_mid0; /* cached */
                JObjectArray array = new JObjectArray(mid.CallObject(null));
                return (Authenticator.RequestorType[])array.Elements;
            }

            /// <summary>
            /// The name must match a constant exactly, such as SERVER or PROXY, and Java rejects
            /// any other text.
            /// </summary>
            public static Authenticator.RequestorType valueOf(java.lang.String arg0)
            {
                JMethod mid = valueOf_mid1; /* cached */
                Authenticator.RequestorType result = new Authenticator.RequestorType(mid.CallObject(null, arg0));
                return result;
            }
        }
    }
}
