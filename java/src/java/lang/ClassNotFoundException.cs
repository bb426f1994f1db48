/*
 * Looks up the Java ClassNotFoundException class, its three constructors and two cause accessors
 * once, when the type is first used, then forwards each wrapper call through those cached handles.
 * A wrapper either creates a new Java object through one of the constructor handles or wraps a
 * reference that already exists.
 */
using System;
using Caffeine.Jni;

namespace java.lang {

        /// <summary>
        /// Wraps java.lang.ClassNotFoundException; the constructors create a new Java exception
        /// object, not a .NET exception.
        /// </summary>
        public class ClassNotFoundException : ReflectiveOperationException
        {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0;
                private static readonly JConstructor ctor1;
                private static readonly JConstructor ctor2;
                private static readonly JMethod getException_mid0;
                private static readonly JMethod getCause_mid1;

                static ClassNotFoundException()
                {
                        clazz = JClass.ForName("java/lang/ClassNotFoundException");
                        // Descriptors must match the Java constructors exactly: ctor0 takes a
                        // message and a cause, ctor1 only a message, and ctor2 nothing.
                        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
                        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
                        ctor2 = clazz.GetConstructor("()V");
                        getException_mid0 = clazz.GetMethod("getException", "()Ljava/lang/Throwable;");
                        getCause_mid1 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
                }

                /// <summary>
                /// Arguments go to Java in its order, message first and then cause, so swapping
                /// them would not match the bound descriptor.
                /// </summary>
                public ClassNotFoundException(String arg0, Throwable arg1) : base(ctor0, arg0, arg1) { }
                public ClassNotFoundException(String arg0) : base(ctor1, arg0) { }
                public ClassNotFoundException() : base(ctor2) { }

                protected ClassNotFoundException(JConstructor ctr, params object[] args) : base(ctr, args) { }
                public ClassNotFoundException(JObject other) : base(other) { }

                public static new JClass JClass
                {
                        get { return clazz; }
                }

                /// <summary>
                /// The result is always wrapped, even when Java returns null for no stored cause,
                /// so callers must check the underlying reference and not the wrapper.
                /// </summary>
                public virtual Throwable getException()
                {
                        return new Throwable(getException_mid0.CallObject(this));
                }
                /// <summary>
                /// Bound through its own handle, separate from getException, and it also wraps a
                /// null result, so check the inner reference.
                /// </summary>
                public override Throwable getCause()
                {
                        return new Throwable(getCause_mid1.CallObject(this));
                }
        }
}
