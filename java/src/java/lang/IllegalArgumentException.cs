/*
 * Wraps the Java class java/lang/IllegalArgumentException so C# code can create and hold instances
 * of it through JNI. The static constructor resolves the class and four constructor handles once,
 * keyed by their JNI signatures. Each public constructor passes the matching handle and its
 * arguments to the base constructor, and the JObject constructor wraps an existing Java object.
 */
using Caffeine.Jni;
using java.lang;

namespace java.lang {
    public class IllegalArgumentException : RuntimeException {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JConstructor ctor1;
        static readonly JConstructor ctor2;
        static readonly JConstructor ctor3;

        static IllegalArgumentException () {
            clazz = JClass.ForName ("java/lang/IllegalArgumentException");

            ctor0 = clazz.GetConstructor ("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor ("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor ("()V");
        }

        public IllegalArgumentException (Throwable arg0) : base (ctor0, arg0)
        { }

        public IllegalArgumentException (String arg0, Throwable arg1) : base (ctor1, arg0, arg1)
        { }

        public IllegalArgumentException (String arg0) : base (ctor2, arg0)
        { }

        public IllegalArgumentException () : base (ctor3)
        { }

        /// <summary>
        /// Lets subclasses pass their own constructor handle; PatternSyntaxException uses it to
        /// reach its three-argument Java constructor.
        /// </summary>
        protected IllegalArgumentException (JConstructor ctr, params object[] args) : base (ctr, args)
        { }

#region Constructors
		public IllegalArgumentException (JObject other) : base (other)
		{}
		
		/// <summary>
		/// The new modifier hides the inherited JClass member, so this type reports the
		/// IllegalArgumentException class.
		/// </summary>
		public static new JClass JClass {
			get { return clazz; }
		}
#endregion
    }
}
