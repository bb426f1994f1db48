/*
 * A C# proxy for a Java DOM error report reached through JNI. The Java interface and six accessor
 * IDs are resolved once at type initialisation. Each getter forwards to the wrapped Java object
 * and wraps the result in a C# type. The location comes back as a DOMLocator proxy, and the
 * related data and exception come back as plain Object proxies.
 */
using System;
using Caffeine.Jni;

using java.lang;

namespace org.w3c.dom
{
    public sealed class DOMErrorJNIImpl : java.lang.Object, DOMError
    {
        private static readonly JClass clazz;
        /// <summary>
        /// These are the severity codes in rising order, from warning (1) to fatal error (3). They
        /// are fixed C# values that getSeverity results can be compared against.
        /// </summary>
        public static readonly short SEVERITY_WARNING = 1;
        public static readonly short SEVERITY_ERROR = 2;
        public static readonly short SEVERITY_FATAL_ERROR = 3;
        private static readonly JMethod getLocation_mid0;
        private static readonly JMethod getMessage_mid1;
        private static readonly JMethod getType_mid2;
        private static readonly JMethod getSeverity_mid3;
        private static readonly JMethod getRelatedData_mid4;
        private static readonly JMethod getRelatedException_mid5;
        public static JClass JClass { get { return clazz; } }
        /// <summary>
        /// The class is resolved first, then each accessor is looked up by name and JNI descriptor.
        /// </summary>
        static DOMErrorJNIImpl()
        {
            clazz = JClass.ForName("org/w3c/dom/DOMError");
            getLocation_mid0 = clazz.GetMethod("getLocation", "()Lorg/w3c/dom/DOMLocator;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
            getType_mid2 = clazz.GetMethod("getType", "()Ljava/lang/String;");
            getSeverity_mid3 = clazz.GetMethod("getSeverity", "()S");
            getRelatedData_mid4 = clazz.GetMethod("getRelatedData", "()Ljava/lang/Object;");
            getRelatedException_mid5 = clazz.GetMethod("getRelatedException", "()Ljava/lang/Object;");
        }
        public DOMErrorJNIImpl(JObject other) : base(other){}
        public DOMLocator getLocation()
        {
            // The result is wrapped in DOMLocatorJNIImpl so that callers get the DOMLocator
            // interface.
            DOMLocator _retval = new DOMLocatorJNIImpl(getLocation_mid0.CallObject(this));
            return _retval;
        }
        public java.lang.String getMessage()
        {
            java.lang.String _retval = new java.lang.String(getMessage_mid1.CallObject(this));
            return _retval;
        }
        public java.lang.String getType()
        {
            java.lang.String _retval = new java.lang.String(getType_mid2.CallObject(this));
            return _retval;
        }
        public short getSeverity()
        {
            // CallShort matches the "()S" descriptor, which returns a Java short. The value should
            // match one of the SEVERITY constants.
            short _retval = getSeverity_mid3.CallShort(this);
            return _retval;
        }
        public java.lang.Object getRelatedData()
        {
            // The related data is exposed only as a plain Object proxy. Callers who need its real
            // type have to wrap it again themselves.
            java.lang.Object _retval = new java.lang.Object(getRelatedData_mid4.CallObject(this));
            return _retval;
        }
        public java.lang.Object getRelatedException()
        {
            // The descriptor returns Object, not a Throwable, so the exception arrives as an
            // untyped proxy.
            java.lang.Object _retval = new java.lang.Object(getRelatedException_mid5.CallObject(this));
            return _retval;
        }
    }
}
