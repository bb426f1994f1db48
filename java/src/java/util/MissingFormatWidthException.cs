/*
 * Exposes java.util.MissingFormatWidthException to C# through the Caffeine.Jni bridge. The static
 * constructor resolves the class, its one-string constructor and two methods, and each member then
 * forwards to the Java object. Constructing one with a string creates the Java exception, while
 * the JObject constructor wraps an exception that already exists in the JVM.
 */
namespace java.util
{
    #pragma warning disable 1591

    public class MissingFormatWidthException : global::java.util.IllegalFormatException
    {
        new private static readonly global::Caffeine.Jni.JClass clazz;
        new public static global::Caffeine.Jni.JClass JClass {
            get {return clazz;}
        }

        static MissingFormatWidthException ()
        {
            clazz = global::Caffeine.Jni.JClass.ForName ("java/util/MissingFormatWidthException");
            ctor0 = clazz.GetConstructor ("(Ljava/lang/String;)V");
            getFormatSpecifier_mid0 = clazz.GetMethod ("getFormatSpecifier", "()Ljava/lang/String;");
            getMessage_mid1 = clazz.GetMethod ("getMessage", "()Ljava/lang/String;");
        }

        static readonly global::Caffeine.Jni.JConstructor ctor0;
        public MissingFormatWidthException (global::java.lang.String arg0) : base(ctor0, arg0)
        {
        }
        protected MissingFormatWidthException (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public MissingFormatWidthException (global::Caffeine.Jni.JObject other) : base(other)
        {
        }

        static readonly global::Caffeine.Jni.JMethod getFormatSpecifier_mid0;
        public virtual global::java.lang.String getFormatSpecifier ()
        {
            return new global::java.lang.String (getFormatSpecifier_mid0.CallObject (this));
        }

        static readonly global::Caffeine.Jni.JMethod getMessage_mid1;
        /// <summary>
        /// Overrides the base getMessage so the text comes from this class's own Java method, not
        /// from a base lookup.
        /// </summary>
        override public global::java.lang.String getMessage ()
        {
            return new global::java.lang.String (getMessage_mid1.CallObject (this));
        }
    }
    #pragma warning restore 1591
}
