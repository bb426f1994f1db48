/*
 * Wraps the Java class javax.xml.namespace.QName, resolving three constructors, the static valueOf
 * factory and six instance methods in the static constructor. Each C# constructor picks the Java
 * constructor whose descriptor matches its number of String arguments. Each method calls its
 * handle on the wrapped Java object and wraps a returned reference as java.lang.String or QName.
 * equals and hashCode are sealed overrides that both go to the Java object, so equality and
 * hashing follow the same Java rules.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace javax.xml.nameSpace
{
    public class QName : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JMethod valueOf_mid0;
        private static readonly JMethod getLocalPart_mid1;
        private static readonly JMethod getNamespaceURI_mid2;
        private static readonly JMethod getPrefix_mid3;
        private static readonly JMethod equals_mid4;
        private static readonly JMethod toString_mid5;
        private static readonly JMethod hashCode_mid6;

        static QName()
        {
            // The lookup uses the Java package path javax/xml/namespace, which is independent of
            // the C# namespace spelling nameSpace.
            clazz = JClass.ForName("javax/xml/namespace/QName");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // Handle numbers do not follow argument count: ctor1 takes three Strings and ctor2
            // takes two, so new QName(a, b) goes through ctor2.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            // Resolved with GetStaticMethod, so valueOf passes null in the instance slot when
            // calling it.
            valueOf_mid0 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljavax/xml/namespace/QName;");
            getLocalPart_mid1 = clazz.GetMethod("getLocalPart", "()Ljava/lang/String;");
            getNamespaceURI_mid2 = clazz.GetMethod("getNamespaceURI", "()Ljava/lang/String;");
            getPrefix_mid3 = clazz.GetMethod("getPrefix", "()Ljava/lang/String;");
            equals_mid4 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid6 = clazz.GetMethod("hashCode", "()I");
        }

        public QName(java.lang.String arg0) : base(ctor0, arg0) { }

        public QName(java.lang.String arg0, java.lang.String arg1, java.lang.String arg2) : base(ctor1, arg0, arg1, arg2) { }

        public QName(java.lang.String arg0, java.lang.String arg1) : base(ctor2, arg0, arg1) { }

        protected QName(JConstructor ctr, params object[] args) : base(ctr, args) { }

        public QName(JObject other) : base(other) { }

        public static JClass JClass { get { return clazz; } }

        public static QName valueOf(java.lang.String arg0)
        {
            QName temp = new QName(valueOf_mid0.CallObject(null, arg0));
            return temp;
        }

        public virtual java.lang.String getLocalPart()
        {
            java.lang.String temp = new java.lang.String(getLocalPart_mid1.CallObject(this));
            return temp;
        }

        public virtual java.lang.String getNamespaceURI()
        {
            java.lang.String temp = new java.lang.String(getNamespaceURI_mid2.CallObject(this));
            return temp;
        }

        public virtual java.lang.String getPrefix()
        {
            java.lang.String temp = new java.lang.String(getPrefix_mid3.CallObject(this));
            return temp;
        }

        /// <summary>
        /// The argument is typed as java.lang.Object, so any wrapped Java object can be compared;
        /// the result comes from the Java equals.
        /// </summary>
        public sealed override bool equals(java.lang.Object arg0)
        {
            bool temp = equals_mid4.CallBoolean(this, arg0);
            return temp;
        }

        public override java.lang.String toString()
        {
            java.lang.String temp = new java.lang.String(toString_mid5.CallObject(this));
            return temp;
        }

        public sealed override int hashCode()
        {
            int temp = hashCode_mid6.CallInt(this);
            return temp;
        }
    }
}
