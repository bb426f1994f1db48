/*
 * Exposes the Java javax.naming.NameClassPair class to C#. Objects are made either by constructing
 * a Java instance through one of two resolved constructors or by adopting an existing reference.
 * The protected constructor lets subclasses such as Binding reach java.lang.Object with their own
 * constructor handle. Every getter and setter calls a handle resolved once in the static
 * constructor, so the state lives only in the Java object and each read reflects the latest
 * Java-side write.
 */
using System;
using Caffeine.Jni;

namespace javax.naming {
    public class NameClassPair : java.lang.Object, java.io.Serializable {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JMethod getName_mid0;
        private static readonly JMethod setName_mid1;
        private static readonly JMethod getClassName_mid2;
        private static readonly JMethod setNameInNamespace_mid3;
        private static readonly JMethod getNameInNamespace_mid4;
        private static readonly JMethod isRelative_mid5;
        private static readonly JMethod setClassName_mid6;
        private static readonly JMethod setRelative_mid7;
        private static readonly JMethod toString_mid8;

        /// <summary>
        /// Runs once before the type is first used. ctor0 takes two Strings and ctor1 adds a
        /// boolean, matching the two public constructors.
        /// </summary>
        static NameClassPair() {
            clazz = JClass.ForName("javax/naming/NameClassPair");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;Z)V");
            getName_mid0 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            setName_mid1 = clazz.GetMethod("setName", "(Ljava/lang/String;)V");
            getClassName_mid2 = clazz.GetMethod("getClassName", "()Ljava/lang/String;");
            setNameInNamespace_mid3 = clazz.GetMethod("setNameInNamespace", "(Ljava/lang/String;)V");
            getNameInNamespace_mid4 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
            isRelative_mid5 = clazz.GetMethod("isRelative", "()Z");
            setClassName_mid6 = clazz.GetMethod("setClassName", "(Ljava/lang/String;)V");
            setRelative_mid7 = clazz.GetMethod("setRelative", "(Z)V");
            toString_mid8 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public NameClassPair(java.lang.String arg0, java.lang.String arg1)
            : base(ctor0, arg0, arg1) {}

        /// <summary>
        /// arg2 is the Java boolean of ctor1; the Java API uses it as the relative flag that
        /// isRelative returns.
        /// </summary>
        public NameClassPair(java.lang.String arg0, java.lang.String arg1, bool arg2)
            : base(ctor1, arg0, arg1, arg2) {}

        /// <summary>
        /// Reached from subclass constructors; for example, Binding passes ctor0 with four
        /// arguments. The handle and arguments go on to java.lang.Object unchanged.
        /// </summary>
        protected NameClassPair(JConstructor ctr, params object[] args)
            : base(ctr, args) {}

        public NameClassPair(JObject other)
            : base(other) {}
        public static JClass JClass {
            get { return clazz; }
        }

        public virtual java.lang.String getName()
        {
            java.lang.String __ret = new java.lang.String(getName_mid0.CallObject(this));
            return __ret;
        }

        public virtual void setName(java.lang.String arg0)
        {
            // The new name is written to the Java object at once, and getName reads it back
            // through another call rather than from a C# field.
            setName_mid1.CallVoid(this, arg0);
        }

        public virtual java.lang.String getClassName()
        {
            java.lang.String __ret = new java.lang.String(getClassName_mid2.CallObject(this));
            return __ret;
        }

        public virtual void setNameInNamespace(java.lang.String arg0)
        {
            // In the Java API, calling getNameInNamespace before this value has been set throws
            // UnsupportedOperationException, and that exception comes from the Java side.
            setNameInNamespace_mid3.CallVoid(this, arg0);
        }

        public virtual java.lang.String getNameInNamespace()
        {
            java.lang.String __ret = new java.lang.String(getNameInNamespace_mid4.CallObject(this));
            return __ret;
        }

        public virtual bool isRelative()
        {
            bool __ret = isRelative_mid5.CallBoolean(this);
            return __ret;
        }

        public virtual void setClassName(java.lang.String arg0)
        {
            setClassName_mid6.CallVoid(this, arg0);
        }

        public virtual void setRelative(bool arg0)
        {
            // The Java boolean flag is set directly, and isRelative then reports the new value.
            setRelative_mid7.CallVoid(this, arg0);
        }

        public override java.lang.String toString()
        {
            // The Java string is wrapped in a new java.lang.String object on each call.
            java.lang.String __ret = new java.lang.String(toString_mid8.CallObject(this));
            return __ret;
        }
    }
}
