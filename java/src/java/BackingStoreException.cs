/*
 * Wraps the Java preferences exception that reports a failed backing-store operation, so C# code
 * can either raise one or adopt one that came from the Java side. The static constructor resolves
 * the Java class and its two constructors once. Each public constructor that builds a new
 * exception picks the handle whose descriptor matches its argument and hands it to the base
 * wrapper.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        namespace prefs
        {
            public class BackingStoreException : java.lang.Exception
            {
                private static readonly JClass clazz;
                private static readonly JConstructor ctor0, ctor1;
                
                static BackingStoreException()
                {
                    clazz = JClass.ForName("java/util/prefs/BackingStoreException");
                    // Descriptor (Ljava/lang/String;)V selects the Java constructor that takes a
                    // message. The next line selects the one that takes a cause.
                    ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
                    ctor1 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
                    return;
                }
                
                public BackingStoreException(java.lang.String arg0) : base(ctor0, new object[] {arg0})
                {
                    return;
                }
                
                public BackingStoreException(java.lang.Throwable arg0) : base(ctor1, new object[] {arg0})
                {
                    return;
                }
                
                /// <summary>
                /// Lets a subclass wrapper pass its own Java constructor handle and arguments
                /// instead of the two resolved here.
                /// </summary>
                protected BackingStoreException(JConstructor ctr, params object[] args) : base(ctr, args)
                {
                    return;
                }
                
                /// <summary>
                /// Adopts an existing Java exception reference, such as one returned by another
                /// call, instead of picking a constructor handle.
                /// </summary>
                public BackingStoreException(JObject other) : base(other)
                {
                    return;
                }
                public static JClass JClass
                {
                    get
                    {
                        return clazz;
                    }
                }
            }
        }
    }
}
