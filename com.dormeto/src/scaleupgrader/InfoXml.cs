using System;
using Caffeine.Jni;

namespace com.dormeto.scaleupgrader
{
    /// <summary>
    /// Wrapper for the Java class com.dormeto.scaleupgrader.importexport.InfoXml, the additional
    /// and error information of a task; no members are bound.
    /// </summary>
    public class InfoXml : global::java.lang.Object
    {
        private static readonly JClass clazz = JClass.ForName("com/dormeto/scaleupgrader/importexport/InfoXml");

        protected InfoXml(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public InfoXml(JObject other) : base(other)
        {
        }

        public static new global::Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }
    }
}
