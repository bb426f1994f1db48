/*
 * Serves as the abstract C# counterpart of java/security/PermissionCollection. The static
 * constructor resolves the class and handles for its no-argument constructor and six methods. add,
 * elements and implies are left abstract, and subclasses such as BasicPermissionCollection forward
 * them to their own handles. setReadOnly, isReadOnly and toString forward through JNI here. The
 * protected constructor taking a JConstructor lets a subclass pass its own constructor handle and
 * arguments up this chain.
 */
using System;
using Caffeine.Jni;
namespace java.security
{

    // ==================================================================
    // PermissionCollection
    // ==================================================================
    public abstract partial class PermissionCollection : java.lang.Object, java.io.Serializable
    {
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JMethod add_mid0;
        private static readonly JMethod elements_mid1;
        private static readonly JMethod implies_mid2;
        private static readonly JMethod setReadOnly_mid3;
        private static readonly JMethod isReadOnly_mid4;
        private static readonly JMethod toString_mid5;

        static PermissionCollection()
        {
            clazz = JClass.ForName("java/security/PermissionCollection");
            // "()V" names the constructor with no parameters, which the public constructor below
            // uses.
            ctor0 = clazz.GetConstructor("()V");
            add_mid0 = clazz.GetMethod("add", "(Ljava/security/Permission;)V");
            elements_mid1 = clazz.GetMethod("elements", "()Ljava/util/Enumeration;");
            implies_mid2 = clazz.GetMethod("implies", "(Ljava/security/Permission;)Z");
            setReadOnly_mid3 = clazz.GetMethod("setReadOnly", "()V");
            isReadOnly_mid4 = clazz.GetMethod("isReadOnly", "()Z");
            toString_mid5 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        public PermissionCollection() : base(ctor0)
        {
        }

        protected PermissionCollection(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public PermissionCollection(JObject other) : base(other)
        {
        }

        public static JClass JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Declared without a body, so each concrete subclass must supply the JNI call;
        /// BasicPermissionCollection does so with its own method handle.
        /// </summary>
        public abstract void add(Permission arg0);

        public abstract java.util.Enumeration elements();

        public abstract bool implies(Permission arg0);

        public virtual void setReadOnly()
        {
            // Calls the Java setReadOnly on this object; isReadOnly below reads the same Java-side
            // state back through a separate call.
            setReadOnly_mid3.CallVoid(this);
        }

        public virtual bool isReadOnly()
        {
            bool result = isReadOnly_mid4.CallBoolean(this);
            return result;
        }

        public override java.lang.String toString()
        {
            java.lang.String result = new java.lang.String(toString_mid5.CallObject(this));
            return result;
        }

    }
}
