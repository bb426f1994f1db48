/*
 * Wraps the Java exception raised when a class cannot be used for serialization. It can be created
 * from a reason alone or from a class name and a reason, and its message is read back over JNI.
 */
using System;
using Caffeine.Jni;
using String = java.lang.String;

namespace java.io {

        public class InvalidClassException : ObjectStreamException
        {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0;
                private static readonly JConstructor ctor1;
                private static readonly JMethod getMessage_mid0;

                static InvalidClassException()
                {
                        clazz = JClass.ForName("java/io/InvalidClassException");
                        ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
                        ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
                        getMessage_mid0 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
                }

                public InvalidClassException(String arg0) : base(ctor0, arg0) { }
                /// <summary>
                /// arg0 is the class name and arg1 the reason; Java's getMessage then joins them,
                /// so ("Foo", "bad") reads "Foo; bad".
                /// </summary>
                public InvalidClassException(String arg0, String arg1) : base(ctor1, arg0, arg1) { }

                protected InvalidClassException(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public InvalidClassException(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                public override String getMessage()
                {
                        // The message is built on the Java side and returned wrapped in a new
                        // String proxy.
                        return new String(getMessage_mid0.CallObject(this));
                }
        }
}
