/*
 * Wraps the Java DriverPropertyInfo class, either through its (String, String) Java constructor or
 * around an existing JObject.
 */
namespace java.sql
{
    using Caffeine.Jni;

    public class DriverPropertyInfo : global::java.lang.Object
    {
        static readonly JClass clazz = JClass.ForName("java/sql/DriverPropertyInfo");
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");

        /// <summary>
        /// The two strings are passed in order to the Java constructor whose descriptor is
        /// (Ljava/lang/String;Ljava/lang/String;)V.
        /// </summary>
        public DriverPropertyInfo(global::java.lang.String arg0, global::java.lang.String arg1) : base(ctor0, arg0, arg1)
        {
        }
        protected DriverPropertyInfo(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }
        public DriverPropertyInfo(JObject other) : base(other)
        {
        }
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
    }
}
