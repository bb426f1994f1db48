/*
 * Wraps Java's property-file resource bundle so C# code can load key-value text from a byte stream
 * or a character reader and read entries back. Handles for the two constructors and the two lookup
 * methods are resolved once in the static constructor and shared by every instance.
 */
using Caffeine;
using Caffeine.Jni;

namespace java
{
    namespace util
    {
        public class PropertyResourceBundle : java.util.ResourceBundle
        {
            private static readonly JClass clazz;
            private static readonly JConstructor ctor0, ctor1;
            private static readonly JMethod handleGetObject_mid0;
            private static readonly JMethod getKeys_mid1;
            
            static PropertyResourceBundle()
            {
                clazz = JClass.ForName("java/util/PropertyResourceBundle");
                ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
                ctor1 = clazz.GetConstructor("(Ljava/io/Reader;)V");
                handleGetObject_mid0 = clazz.GetMethod("handleGetObject", "(Ljava/lang/String;)Ljava/lang/Object;");
                getKeys_mid1 = clazz.GetMethod("getKeys", "()Ljava/util/Enumeration;");
                return;
            }
            
            /// <summary>
            /// Java reads all entries during construction and leaves closing the stream to the
            /// caller.
            /// </summary>
            public PropertyResourceBundle(java.io.InputStream arg0) : base(ctor0, arg0)
            {
                return;
            }
            
            /// <summary>
            /// The reader does the character decoding, so this form suits input whose encoding the
            /// caller already knows.
            /// </summary>
            public PropertyResourceBundle(java.io.Reader arg0) : base(ctor1, arg0)
            {
                return;
            }
            
            protected PropertyResourceBundle(JConstructor ctr, params object[] args) : base(ctr, args)
            {
                return;
            }
            
            public PropertyResourceBundle(JObject other) : base(other)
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
            
            /// <summary>
            /// Looks only in this bundle's own entries, without consulting the parent chain. The
            /// result is wrapped as a base object whatever its Java class.
            /// </summary>
            public virtual java.lang.Object handleGetObject(java.lang.String arg0)
            {
                JMethod _method = handleGetObject_mid0;
                java.util.PropertyResourceBundle _this = this;
                java.lang.Object _ret;
                object[] _args = new object[1];
                _args[0] = arg0;
                _ret = new java.lang.Object(_method.CallObject(_this, _args));
                return _ret;
            }
            
            /// <summary>
            /// Enumerates the keys of this bundle and of its parent bundles, adapted through the
            /// enumeration wrapper.
            /// </summary>
            public override java.util.Enumeration getKeys()
            {
                java.util.EnumerationJNIImpl _ret = new java.util.EnumerationJNIImpl(getKeys_mid1.CallObject(this));
                return _ret;
            }
        }
    }
}
