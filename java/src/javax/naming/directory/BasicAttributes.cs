/*
 * Exposes the Java class javax.naming.directory.BasicAttributes to C# through JNI. The public
 * methods and the first four constructors forward to the Java constructor or method of the same
 * name, passing this wrapper as the Java receiver. The class object and every constructor and
 * method handle are looked up once, in static fields, using JNI type descriptors. Java object
 * results are wrapped in AttributeJNIImpl, NamingEnumerationJNIImpl, java.lang.String or
 * java.lang.Object, and int and boolean results come back as C# values. No attribute data is held
 * on the C# side; all of it lives in the Java object.
 */
using System;
using Caffeine.Jni;

namespace javax.naming.directory
{
    public class BasicAttributes : java.lang.Object, javax.naming.directory.Attributes, java.lang.Cloneable, java.io.Serializable
    {
        /// <summary>
        /// Every handle below is taken from this class object, and all of them are static field
        /// initializers, so they are resolved together when the type is initialized. If any lookup
        /// throws, the type becomes unusable and the error surfaces as a
        /// TypeInitializationException.
        /// </summary>
        static readonly JClass clazz = JClass.ForName("javax/naming/directory/BasicAttributes");
        static readonly JConstructor ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;Z)V");
        static readonly JConstructor ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;)V");
        static readonly JConstructor ctor2 = clazz.GetConstructor("(Z)V");
        static readonly JConstructor ctor3 = clazz.GetConstructor("()V");
        static readonly JMethod remove_mid0 = clazz.GetMethod("remove", "(Ljava/lang/String;)Ljavax/naming/directory/Attribute;");
        static readonly JMethod get_mid1 = clazz.GetMethod("get", "(Ljava/lang/String;)Ljavax/naming/directory/Attribute;");
        /// <summary>
        /// The two put handles differ only in their parameter lists. C# overload resolution on put
        /// chooses between them: a string and a value go to this handle, and a ready-made Attribute
        /// goes to the next one.
        /// </summary>
        static readonly JMethod put_mid2 = clazz.GetMethod("put", "(Ljava/lang/String;Ljava/lang/Object;)Ljavax/naming/directory/Attribute;");
        static readonly JMethod put_mid3 = clazz.GetMethod("put", "(Ljavax/naming/directory/Attribute;)Ljavax/naming/directory/Attribute;");
        static readonly JMethod clone_mid4 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
        static readonly JMethod size_mid5 = clazz.GetMethod("size", "()I");
        static readonly JMethod getAll_mid6 = clazz.GetMethod("getAll", "()Ljavax/naming/NamingEnumeration;");
        static readonly JMethod getIDs_mid7 = clazz.GetMethod("getIDs", "()Ljavax/naming/NamingEnumeration;");
        static readonly JMethod isCaseIgnored_mid8 = clazz.GetMethod("isCaseIgnored", "()Z");
        static readonly JMethod equals_mid9 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
        static readonly JMethod toString_mid10 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        static readonly JMethod hashCode_mid11 = clazz.GetMethod("hashCode", "()I");

        public BasicAttributes(java.lang.String arg0, java.lang.Object arg1, bool arg2)
            : base(ctor0, arg0, arg1, arg2)
        {
        }
        
        public BasicAttributes(java.lang.String arg0, java.lang.Object arg1)
            : base(ctor1, arg0, arg1)
        {
        }
        
        public BasicAttributes(bool arg0)
            : base(ctor2, arg0)
        {
        }
        
        public BasicAttributes()
            : base(ctor3)
        {
        }
        
        /// <summary>
        /// Lets derived wrappers create the Java object through a constructor handle they choose
        /// themselves.
        /// </summary>
        protected BasicAttributes(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }
        
        /// <summary>
        /// Wraps an existing Java object, so no Java constructor runs.
        /// </summary>
        public BasicAttributes(JObject other)
            : base(other)
        {
        }
        
        /// <summary>
        /// Marked new to hide the base class's static JClass, so BasicAttributes.JClass returns
        /// this Java class rather than the base one.
        /// </summary>
        public static new JClass JClass
        {
            get
            {
                return clazz;
            }
        }
        
        public virtual javax.naming.directory.Attribute @remove(java.lang.String arg0)
        {
            // The returned Java reference goes straight into AttributeJNIImpl; this wrapper does
            // not check it first.
            return new AttributeJNIImpl(remove_mid0.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.Attribute @get(java.lang.String arg0)
        {
            return new AttributeJNIImpl(get_mid1.CallObject(this, arg0));
        }
        
        public virtual javax.naming.directory.Attribute put(java.lang.String arg0, java.lang.Object arg1)
        {
            return new AttributeJNIImpl(put_mid2.CallObject(this, arg0, arg1));
        }
        
        public virtual javax.naming.directory.Attribute put(javax.naming.directory.Attribute arg0)
        {
            return new AttributeJNIImpl(put_mid3.CallObject(this, arg0));
        }
        
        public virtual java.lang.Object clone()
        {
            // The copy is wrapped as a plain java.lang.Object rather than as BasicAttributes, so
            // its attribute members can only be reached after it is wrapped again.
            return new java.lang.Object(clone_mid4.CallObject(this));
        }
        
        public virtual int size()
        {
            // CallInt and CallBoolean return the Java primitive directly, so size and
            // isCaseIgnored need no wrapper object.
            return size_mid5.CallInt(this);
        }
        
        public virtual javax.naming.NamingEnumeration getAll()
        {
            return new NamingEnumerationJNIImpl(getAll_mid6.CallObject(this));
        }
        
        public virtual javax.naming.NamingEnumeration getIDs()
        {
            return new NamingEnumerationJNIImpl(getIDs_mid7.CallObject(this));
        }
        
        public virtual bool isCaseIgnored()
        {
            return isCaseIgnored_mid8.CallBoolean(this);
        }
        
        /// <summary>
        /// equals, toString and hashCode override the base versions and dispatch to the Java
        /// object's own implementations, so equality and hashing follow the Java side.
        /// </summary>
        public override bool equals(java.lang.Object arg0)
        {
            return equals_mid9.CallBoolean(this, arg0);
        }
        
        public override java.lang.String toString()
        {
            return new java.lang.String(toString_mid10.CallObject(this));
        }
        
        public override int hashCode()
        {
            return hashCode_mid11.CallInt(this);
        }
    }
}
