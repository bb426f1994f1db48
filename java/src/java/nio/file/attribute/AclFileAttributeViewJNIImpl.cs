using Caffeine.Jni;


namespace java.nio.@file.attribute
{
    // A JNI implementation of java.nio.file.attribute.AclFileAttributeView
    public sealed class AclFileAttributeViewJNIImpl : java.lang.Object,
        AclFileAttributeView
    {
        // Permit a java.nio.file.attribute.AclFileAttributeViewJNIImpl instance to be cast to a J interface type.
        public AclFileAttributeViewJNIImpl(JObject other) : base(other)
        {
        }

        /// <summary>
        /// The class and method handles are resolved once, when this type is first used. A missing
        /// class or a wrong signature therefore fails at type initialization, not at the call.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/nio/file/attribute/AclFileAttributeView");

        /// <summary>
        /// The descriptor strings must match the Java signatures exactly, because JNI finds a
        /// method by its name and descriptor together.
        /// </summary>
        private static readonly JMethod name_mid0 = clazz.GetMethod("name", "()Ljava/lang/String;");
        private static readonly JMethod getAcl_mid1 = clazz.GetMethod("getAcl", "()Ljava/util/List;");
        private static readonly JMethod setAcl_mid2 = clazz.GetMethod("setAcl", "(Ljava/util/List;)V");
        private static readonly JMethod getOwner_mid3 = clazz.GetMethod("getOwner", "()Ljava/nio/file/attribute/UserPrincipal;");
        private static readonly JMethod setOwner_mid4 = clazz.GetMethod("setOwner", "(Ljava/nio/file/attribute/UserPrincipal;)V");

        // Returns the java.nio.file.attribute.AclFileAttributeView class for this JObject.
        public static JClass JClass
        {
            get { return clazz; }
        }

        // Link to Java public abstract java.lang.String java.nio.file.attribute.AclFileAttributeView.name()
        public java.lang.String name()
        {
            java.lang.String objRetVal = new java.lang.String(name_mid0.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract java.util.List java.nio.file.attribute.AclFileAttributeView.getAcl() throws java.io.IOException
        public java.util.List getAcl()
        {
            // The returned reference is wrapped as a ListJNIImpl, because the Java side returns
            // only the List interface type.
            java.util.List objRetVal = new java.util.ListJNIImpl(getAcl_mid1.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract void java.nio.file.attribute.AclFileAttributeView.setAcl(java.util.List) throws java.io.IOException
        public void setAcl(java.util.List arg0)
        {
            // The .NET list is passed straight to the Java call. Any IOException raised by the
            // Java side comes back through the JNI call layer.
            setAcl_mid2.CallVoid((JObject)this, arg0);

        }
        // Link to Java public abstract java.nio.file.attribute.UserPrincipal java.nio.file.attribute.AclFileAttributeView.getOwner() throws java.io.IOException
        public UserPrincipal getOwner()
        {
            // The owner is wrapped as UserPrincipalJNIImpl, because only the interface type is
            // known here.
            UserPrincipal objRetVal = new UserPrincipalJNIImpl(getOwner_mid3.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public abstract void java.nio.file.attribute.AclFileAttributeView.setOwner(java.nio.file.attribute.UserPrincipal) throws java.io.IOException
        public void setOwner(UserPrincipal arg0)
        {
            setOwner_mid4.CallVoid((JObject)this, arg0);

        }
    }
}
