/*
 * Gives C# code a handle to the Java class java/util/prefs/XmlSupport, resolved once when the type
 * first initializes, and lets an existing Java object be wrapped; no Java methods are bound.
 */
using Caffeine.Jni;
using java.lang;
namespace java.util.prefs
{
    internal class XmlSupport : Object
    {
        private static readonly JClass clazz;
        static XmlSupport()
        {
            clazz = JClass.ForName("java/util/prefs/XmlSupport");
        }

        protected XmlSupport(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public XmlSupport(JObject other) : base(other)
        {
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
