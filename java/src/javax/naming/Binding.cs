/*
 * Exposes the Java javax.naming.Binding class to C#. It is a NameClassPair that also carries an
 * object, read and replaced through getObject and setObject. Each of the four public constructors
 * is paired with one resolved Java constructor and passes it, with its arguments, through
 * NameClassPair's protected constructor. The remaining methods forward to handles resolved in the
 * static constructor.
 */
using System;
using Caffeine.Jni;

namespace javax.naming {
    public class Binding : NameClassPair {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JMethod getObject_mid0;
        private static readonly JMethod setObject_mid1;
        private static readonly JMethod toString_mid2;
        private static readonly JMethod getClassName_mid3;

        static Binding() {
            clazz = JClass.ForName("javax/naming/Binding");
            // The four descriptors differ only in whether a second String and a trailing boolean
            // are present, giving four combinations; the C# constructors below mirror them one to
            // one.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;Z)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Ljava/lang/Object;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;Z)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;)V");
            getObject_mid0 = clazz.GetMethod("getObject", "()Ljava/lang/Object;");
            setObject_mid1 = clazz.GetMethod("setObject", "(Ljava/lang/Object;)V");
            toString_mid2 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            getClassName_mid3 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
        }

        public Binding(java.lang.String arg0, java.lang.String arg1, java.lang.Object arg2, bool arg3)
            : base(ctor0, arg0, arg1, arg2, arg3) {}

        public Binding(java.lang.String arg0, java.lang.String arg1, java.lang.Object arg2)
            : base(ctor1, arg0, arg1, arg2) {}

        /// <summary>
        /// Backed by ctor2, which has no class-name String, so arg1 is the object and arg2 the
        /// trailing Java boolean.
        /// </summary>
        public Binding(java.lang.String arg0, java.lang.Object arg1, bool arg2)
            : base(ctor2, arg0, arg1, arg2) {}

        public Binding(java.lang.String arg0, java.lang.Object arg1)
            : base(ctor3, arg0, arg1) {}

        /// <summary>
        /// Forwards a subclass's constructor handle and arguments unchanged to NameClassPair.
        /// </summary>
        protected Binding(JConstructor ctr, params object[] args)
            : base(ctr, args) {}

        public Binding(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public virtual java.lang.Object getObject()
        {
            java.lang.Object __ret = new java.lang.Object(getObject_mid0.CallObject(this));
            return __ret;
        }

        public virtual void setObject(java.lang.Object arg0)
        {
            // Replaces the object on the Java side. The wrapper keeps no copy, so a later
            // getObject sees the change through a fresh call.
            setObject_mid1.CallVoid(this, arg0);
        }

        public override java.lang.String toString()
        {
            java.lang.String __ret = new java.lang.String(toString_mid2.CallObject(this));
            return __ret;
        }

        /// <summary>
        /// Overrides the NameClassPair version with a handle looked up on Binding, so calls through
        /// a Binding wrapper use getClassName_mid3.
        /// </summary>
        public override java.lang.String getClassName()
        {
            java.lang.String __ret = new java.lang.String(getClassName_mid3.CallObject(this));
            return __ret;
        }
    }
}
