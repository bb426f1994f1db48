/*
 * Exposes the Java class java/util/prefs/InvalidPreferencesFormatException to C#. The static
 * constructor resolves three of its Java constructors by descriptor. Each public C# constructor
 * passes the matching one, plus its arguments in descriptor order, to the base constructor. An
 * existing Java reference can also be adopted directly through the JObject constructor.
 */
namespace java.util.prefs {
    using Caffeine.Jni;
    using global::java.lang;
    public class InvalidPreferencesFormatException : global::java.lang.Exception {
        static private readonly JClass clazz;
        static private readonly JConstructor ctor0;
        static private readonly JConstructor ctor1;
        static private readonly JConstructor ctor2;
        /// <summary>
        /// The descriptors differ only in parameter list: a cause, a message, or a message then a
        /// cause. C# overload resolution on the argument types picks the matching constructor
        /// below.
        /// </summary>
        static unsafe InvalidPreferencesFormatException() {
            InvalidPreferencesFormatException.clazz = JClass.ForName("java/util/prefs/InvalidPreferencesFormatException");
            InvalidPreferencesFormatException.ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            InvalidPreferencesFormatException.ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            InvalidPreferencesFormatException.ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
        }
        public InvalidPreferencesFormatException(global::java.lang.Throwable arg0) : base(InvalidPreferencesFormatException.ctor0, new object[] {arg0}) {
        }
        public InvalidPreferencesFormatException(global::java.lang.@String arg0) : base(InvalidPreferencesFormatException.ctor1, new object[] {arg0}) {
        }
        public InvalidPreferencesFormatException(global::java.lang.@String arg0, global::java.lang.Throwable arg1) : base(InvalidPreferencesFormatException.ctor2, new object[] {arg0, arg1}) {
        }
        protected InvalidPreferencesFormatException(JConstructor ctr, params object[] args) : base(ctr, args) {
        }
        public InvalidPreferencesFormatException(JObject other) : base(other) {
        }
        static public JClass JClass {
            get {
                return clazz;
            }
        }
    }
}
