/*
 * Exposes Java classes and interfaces from java.security, java.security.acl, java.io, java.rmi and
 * java.rmi.server as C# types whose methods forward to a Java object through the Caffeine.Jni
 * layer. Each type's static constructor looks up its Java class by slash-separated name and
 * resolves method and constructor handles from JNI type descriptors. Instance methods then pass
 * `this` and their arguments to a handle, and returned references are wrapped in fresh C# proxies.
 * Types ending in JNIImpl only wrap an existing Java object. The class wrappers can also create a
 * new Java object by passing a constructor handle up the base chain. Static Java methods are
 * called with a null target.
 */
namespace java.security
{
    /// <summary>
    /// Proxy for any Java object that implements java.security.Principal. It never creates one; an
    /// existing reference must be handed to the JObject constructor.
    /// </summary>
    public  sealed class PrincipalJNIImpl : java.lang.Object, Principal
    {
        /// <summary>
        /// `new` hides the static class handle inherited from java.lang.Object, so each wrapper
        /// keeps its own Java class, and the JClass property below returns this one.
        /// </summary>
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod equals_mid0;
        static readonly Caffeine.Jni.JMethod toString_mid1;
        static readonly Caffeine.Jni.JMethod hashCode_mid2;
        static readonly Caffeine.Jni.JMethod getName_mid3;

        /// <summary>
        /// Runs once, before the type is first used. Every descriptor must match the Java signature
        /// exactly; for example "(Ljava/lang/Object;)Z" means one Object parameter and a boolean
        /// result.
        /// </summary>
        static PrincipalJNIImpl()
        {
            // Lookups are made against the interface, not a concrete class, so the handles
            // describe Principal's declared methods whatever class the wrapped object really has.
            clazz = Caffeine.Jni.JClass.ForName("java/security/Principal");
            equals_mid0 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid1 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
            getName_mid3 = clazz.GetMethod("getName", "()Ljava/lang/String;");
        }


        /// <summary>
        /// Wraps an already existing Java reference; no Java constructor runs here.
        /// </summary>
        public PrincipalJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        /// <summary>
        /// Hides the base JClass so that code asking this type for its Java class gets
        /// java/security/Principal.
        /// </summary>
        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public bool equals(java.lang.Object arg0)
        {
            // The Java boolean result comes back as a C# bool; the comparison itself is done by
            // the Java object's equals.
            return equals_mid0.CallBoolean(this, arg0);
        }


        public java.lang.String toString()
        {
            // Each call wraps the returned reference in a new java.lang.String, so two calls never
            // yield the same C# instance even when Java returns the same string.
            return new java.lang.String(toString_mid1.CallObject(this));
        }


        public int hashCode()
        {
            // The value is computed on the Java side, so it is Java's hashCode, not the C#
            // GetHashCode of this proxy.
            return hashCode_mid2.CallInt(this);
        }


        public java.lang.String getName()
        {
            return new java.lang.String(getName_mid3.CallObject(this));
        }
    }
}

namespace java.security
{
    /// <summary>
    /// Wrapper for the concrete class java.security.KeyRep. Unlike the JNIImpl proxies it can
    /// create a new Java object through ctor0.
    /// </summary>
    public class KeyRep : java.lang.Object, java.io.Serializable
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;

        static KeyRep()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/KeyRep");
            // Nested Java classes use '$' in JNI names. This descriptor takes a KeyRep$Type, two
            // Strings and a byte array, and returns void as every constructor does.
            ctor0 = clazz.GetConstructor("(Ljava/security/KeyRep$Type;Ljava/lang/String;Ljava/lang/String;[B)V");
        }

        /// <summary>
        /// The four arguments go to ctor0 in this order, which must match the descriptor order
        /// Type, String, String, byte[].
        /// </summary>
        public KeyRep(KeyRep.Type arg0, java.lang.String arg1, java.lang.String arg2, byte[] arg3) : base(ctor0, arg0, arg1, arg2, arg3)
        {
        }

        /// <summary>
        /// Lets a subclass pass its own constructor handle, so that the Java object created is of
        /// the subclass's class rather than KeyRep.
        /// </summary>
        protected KeyRep(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public KeyRep(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Wraps the Java enum KeyRep.Type. Its public constructor only wraps an existing
        /// reference, so new constants come from values, valueOf or a wrapped reference.
        /// </summary>
        public sealed class Type : java.lang.Enum
        {
            new static readonly Caffeine.Jni.JClass  clazz;
            static readonly Caffeine.Jni.JMethod values_mid0;
            static readonly Caffeine.Jni.JMethod valueOf_mid1;

            static Type()
            {
                clazz = Caffeine.Jni.JClass.ForName("java/security/KeyRep$Type");
                // Static methods are resolved with GetStaticMethod and later invoked with a null
                // target, because there is no instance to call them on.
                values_mid0 = clazz.GetStaticMethod("values", "()[Ljava/security/KeyRep$Type;");
                valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Ljava/security/KeyRep$Type;");
            }

            protected Type(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
            {
            }

            public Type(Caffeine.Jni.JObject other) : base(other)
            {
            }

            public new static  Caffeine.Jni.JClass  JClass
            {
                get { return clazz; }
            }

            public static KeyRep.Type[] values()
            {
                // The returned Java array is wrapped in a JObjectArray. Casting its Elements
                // through object moves the type check to runtime, where it succeeds only if the
                // actual array type is assignable to KeyRep.Type[].
                return (KeyRep.Type[])(object)new Caffeine.Jni.JObjectArray(values_mid0.CallObject(null)).Elements;
            }


            public static KeyRep.Type valueOf(java.lang.String arg0)
            {
                // The constant name is passed to Java's static valueOf, and the returned reference
                // is wrapped in a new Type proxy.
                return new KeyRep.Type( valueOf_mid1.CallObject(null, arg0));
            }
        }
    }
}

namespace java.security
{
    /// <summary>
    /// Wrapper for java.security.GeneralSecurityException, which can create new Java exceptions
    /// through four resolved constructors.
    /// </summary>
    public class GeneralSecurityException : java.lang.Exception
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;
        static readonly Caffeine.Jni.JConstructor ctor2;
        static readonly Caffeine.Jni.JConstructor ctor3;

        /// <summary>
        /// Constructors are resolved against this class's own Java name. Subclasses such as
        /// KeyException resolve theirs against their own class, so constructing a subclass builds
        /// the subclass's Java object.
        /// </summary>
        static GeneralSecurityException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/GeneralSecurityException");
            // The four descriptors cover (Throwable), (String, Throwable), (String) and (); each
            // public C# constructor below picks one by its parameter list.
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        public GeneralSecurityException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public GeneralSecurityException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public GeneralSecurityException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }

        /// <summary>
        /// ctor3 is the no-argument Java constructor, so the base receives the handle alone with an
        /// empty params array.
        /// </summary>
        public GeneralSecurityException() : base(ctor3)
        {
        }

        /// <summary>
        /// Hook used by KeyException and other subclasses to pass their own constructor handle and
        /// arguments through to the base.
        /// </summary>
        protected GeneralSecurityException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        /// <summary>
        /// Wraps an existing Java exception reference without creating a new one.
        /// </summary>
        public GeneralSecurityException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}

namespace java.security
{
    /// <summary>
    /// Wrapper for java.security.KeyException. It follows GeneralSecurityException's layout but
    /// with handles from the KeyException class, passed up through its protected constructor.
    /// </summary>
    public class KeyException : java.security.GeneralSecurityException
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;
        static readonly Caffeine.Jni.JConstructor ctor2;
        static readonly Caffeine.Jni.JConstructor ctor3;

        static KeyException()
        {
            // A distinct Java class is looked up here. Reusing the base class's handles would
            // create GeneralSecurityException objects instead.
            clazz = Caffeine.Jni.JClass.ForName("java/security/KeyException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        public KeyException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public KeyException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public KeyException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }

        public KeyException() : base(ctor3)
        {
        }

        /// <summary>
        /// Protected pass-through for further subclasses, in the same way as the base class's hook.
        /// </summary>
        protected KeyException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public KeyException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}

namespace java.security
{
    /// <summary>
    /// Proxy for any Java object that implements java.security.DomainCombiner; it only wraps
    /// existing references.
    /// </summary>
    public  sealed class DomainCombinerJNIImpl : java.lang.Object, DomainCombiner
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod combine_mid0;

        static DomainCombinerJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/security/DomainCombiner");
            // The descriptor takes two ProtectionDomain arrays and returns one, matching combine's
            // two parameters and array result.
            combine_mid0 = clazz.GetMethod("combine", "([Ljava/security/ProtectionDomain;[Ljava/security/ProtectionDomain;)[Ljava/security/ProtectionDomain;");
        }


        public DomainCombinerJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public java.security.ProtectionDomain[] combine(java.security.ProtectionDomain[] arg0, java.security.ProtectionDomain[] arg1)
        {
            // The two C# arrays are passed to Java as they are. The Java result array goes through
            // a JObjectArray, and the runtime cast of Elements succeeds only if its array type is
            // assignable to ProtectionDomain[].
            return (java.security.ProtectionDomain[])(object)new Caffeine.Jni.JObjectArray(combine_mid0.CallObject(this, arg0, arg1)).Elements;
        }
    }
}

namespace java.security.acl
{
    /// <summary>
    /// Proxy over java.security.acl.Acl that also satisfies the C# Owner interface. In Java, Acl
    /// extends Owner, so the Owner methods can be resolved on the Acl class.
    /// </summary>
    public  sealed class AclJNIImpl : java.lang.Object, Acl, Owner
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod toString_mid0;
        static readonly Caffeine.Jni.JMethod getName_mid1;
        static readonly Caffeine.Jni.JMethod checkPermission_mid2;
        static readonly Caffeine.Jni.JMethod getPermissions_mid3;
        static readonly Caffeine.Jni.JMethod setName_mid4;
        static readonly Caffeine.Jni.JMethod addEntry_mid5;
        static readonly Caffeine.Jni.JMethod entries_mid6;
        static readonly Caffeine.Jni.JMethod removeEntry_mid7;
        static readonly Caffeine.Jni.JMethod isOwner_mid8;
        static readonly Caffeine.Jni.JMethod addOwner_mid9;
        static readonly Caffeine.Jni.JMethod deleteOwner_mid10;

        static AclJNIImpl()
        {
            // All eleven handles come from the Acl interface, including isOwner, addOwner and
            // deleteOwner, which Acl inherits from Owner.
            clazz = Caffeine.Jni.JClass.ForName("java/security/acl/Acl");
            toString_mid0 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            getName_mid1 = clazz.GetMethod("getName", "()Ljava/lang/String;");
            checkPermission_mid2 = clazz.GetMethod("checkPermission", "(Ljava/security/Principal;Ljava/security/acl/Permission;)Z");
            // Both Enumeration-returning methods have descriptors ending in
            // Ljava/util/Enumeration;. Their results are wrapped in EnumerationJNIImpl proxies.
            getPermissions_mid3 = clazz.GetMethod("getPermissions", "(Ljava/security/Principal;)Ljava/util/Enumeration;");
            setName_mid4 = clazz.GetMethod("setName", "(Ljava/security/Principal;Ljava/lang/String;)V");
            addEntry_mid5 = clazz.GetMethod("addEntry", "(Ljava/security/Principal;Ljava/security/acl/AclEntry;)Z");
            entries_mid6 = clazz.GetMethod("entries", "()Ljava/util/Enumeration;");
            removeEntry_mid7 = clazz.GetMethod("removeEntry", "(Ljava/security/Principal;Ljava/security/acl/AclEntry;)Z");
            isOwner_mid8 = clazz.GetMethod("isOwner", "(Ljava/security/Principal;)Z");
            addOwner_mid9 = clazz.GetMethod("addOwner", "(Ljava/security/Principal;Ljava/security/Principal;)Z");
            deleteOwner_mid10 = clazz.GetMethod("deleteOwner", "(Ljava/security/Principal;Ljava/security/Principal;)Z");
        }


        public AclJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public java.lang.String toString()
        {
            return new java.lang.String(toString_mid0.CallObject(this));
        }


        public java.lang.String getName()
        {
            return new java.lang.String(getName_mid1.CallObject(this));
        }


        public bool checkPermission(java.security.Principal arg0, java.security.acl.Permission arg1)
        {
            // Passes the principal and permission references to Java and returns its boolean
            // answer unchanged.
            return checkPermission_mid2.CallBoolean(this, arg0, arg1);
        }


        public java.util.Enumeration getPermissions(java.security.Principal arg0)
        {
            // The Java Enumeration is wrapped in a new EnumerationJNIImpl, so iteration also
            // forwards each step to Java.
            return new java.util.EnumerationJNIImpl(getPermissions_mid3.CallObject(this, arg0));
        }


        public void setName(java.security.Principal arg0, java.lang.String arg1)
        {
            // A void call; only Java's side effect on the wrapped Acl results.
            setName_mid4.CallVoid(this, arg0, arg1);
        }


        public bool addEntry(java.security.Principal arg0, java.security.acl.AclEntry arg1)
        {
            // The boolean comes from Java's addEntry; this wrapper adds no checks of its own.
            return addEntry_mid5.CallBoolean(this, arg0, arg1);
        }


        public java.util.Enumeration entries()
        {
            // Each call wraps the returned Java Enumeration in a new proxy.
            return new java.util.EnumerationJNIImpl(entries_mid6.CallObject(this));
        }


        public bool removeEntry(java.security.Principal arg0, java.security.acl.AclEntry arg1)
        {
            // Returns Java's boolean result for the removal of the given entry.
            return removeEntry_mid7.CallBoolean(this, arg0, arg1);
        }


        public bool isOwner(java.security.Principal arg0)
        {
            // Asks the Java object whether the principal is one of its owners and returns the
            // boolean.
            return isOwner_mid8.CallBoolean(this, arg0);
        }


        public bool addOwner(java.security.Principal arg0, java.security.Principal arg1)
        {
            // Both principals go to Java in this order: the first is the caller, the second the
            // principal to add.
            return addOwner_mid9.CallBoolean(this, arg0, arg1);
        }


        public bool deleteOwner(java.security.Principal arg0, java.security.Principal arg1)
        {
            // Same argument order as addOwner: the caller first, then the owner to remove.
            return deleteOwner_mid10.CallBoolean(this, arg0, arg1);
        }
    }
}

namespace java.io
{
    /// <summary>
    /// Wrapper for java.io.IOException with the same four constructor forms as
    /// GeneralSecurityException. It is the base of RemoteException below.
    /// </summary>
    public class IOException : java.lang.Exception
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;
        static readonly Caffeine.Jni.JConstructor ctor2;
        static readonly Caffeine.Jni.JConstructor ctor3;

        static IOException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/io/IOException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("()V");
        }

        public IOException(java.lang.Throwable arg0) : base(ctor0, arg0)
        {
        }

        public IOException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor1, arg0, arg1)
        {
        }

        public IOException(java.lang.String arg0) : base(ctor2, arg0)
        {
        }

        public IOException() : base(ctor3)
        {
        }

        protected IOException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public IOException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}

namespace java.rmi
{
    /// <summary>
    /// Wrapper for java.rmi.RemoteException. Only three Java constructors are resolved, so unlike
    /// IOException there is no C# constructor that takes just a Throwable.
    /// </summary>
    public class RemoteException : java.io.IOException
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;
        static readonly Caffeine.Jni.JConstructor ctor2;
        /// <summary>
        /// Method handles are numbered separately from constructor handles, so getCause_mid0 and
        /// ctor0 share an index but are unrelated.
        /// </summary>
        static readonly Caffeine.Jni.JMethod getCause_mid0;
        static readonly Caffeine.Jni.JMethod getMessage_mid1;

        static RemoteException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/RemoteException");
            // ctor0 here is the (String, Throwable) form, not (Throwable) as in IOException, so
            // handle indices don't correspond across these classes.
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Throwable;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("()V");
            getCause_mid0 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
            getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
        }

        public RemoteException(java.lang.String arg0, java.lang.Throwable arg1) : base(ctor0, arg0, arg1)
        {
        }

        public RemoteException(java.lang.String arg0) : base(ctor1, arg0)
        {
        }

        public RemoteException() : base(ctor2)
        {
        }

        protected RemoteException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public RemoteException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        /// <summary>
        /// Overrides the base getCause so that the call goes to RemoteException's Java getCause.
        /// The result is wrapped as a plain java.lang.Throwable, so a C# type test on it won't see
        /// the cause's real Java subclass.
        /// </summary>
        public override java.lang.Throwable getCause()
        {
            return new java.lang.Throwable(getCause_mid0.CallObject(this));
        }


        public override java.lang.String getMessage()
        {
            // Java's getMessage result is wrapped in a new java.lang.String proxy on every call.
            return new java.lang.String(getMessage_mid1.CallObject(this));
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Wrapper for java.rmi.server.ExportException. It adds no methods, only its own constructors
    /// and class handle.
    /// </summary>
    public class ExportException : java.rmi.RemoteException
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;

        static ExportException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/ExportException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            // The two-argument form takes a java.lang.Exception, not a Throwable, matching the C#
            // parameter type below.
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }

        public ExportException(java.lang.String arg0) : base(ctor0, arg0)
        {
        }

        public ExportException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1)
        {
        }

        /// <summary>
        /// Protected pass-through used by SocketSecurityException to create its own Java class.
        /// </summary>
        protected ExportException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public ExportException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Wrapper for java.rmi.server.SocketSecurityException with the same constructor shapes as
    /// ExportException, resolved on its own class.
    /// </summary>
    public class SocketSecurityException : java.rmi.server.ExportException
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JConstructor ctor0;
        static readonly Caffeine.Jni.JConstructor ctor1;

        static SocketSecurityException()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/SocketSecurityException");
            ctor0 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
        }

        public SocketSecurityException(java.lang.String arg0) : base(ctor0, arg0)
        {
        }

        /// <summary>
        /// Builds a Java SocketSecurityException from a message and a cause, using ctor1's (String,
        /// Exception) descriptor.
        /// </summary>
        public SocketSecurityException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor1, arg0, arg1)
        {
        }

        protected SocketSecurityException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public SocketSecurityException(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Proxy for any Java object that implements java.rmi.server.ServerRef. Its handles, including
    /// those for the RemoteRef and Externalizable methods, are all looked up on the ServerRef
    /// interface.
    /// </summary>
    public  sealed class ServerRefJNIImpl : java.lang.Object, ServerRef, RemoteRef, java.io.Externalizable, java.io.Serializable
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod exportObject_mid0;
        static readonly Caffeine.Jni.JMethod getClientHost_mid1;
        static readonly Caffeine.Jni.JMethod invoke_mid2;
        static readonly Caffeine.Jni.JMethod invoke_mid3;
        static readonly Caffeine.Jni.JMethod done_mid4;
        static readonly Caffeine.Jni.JMethod getRefClass_mid5;
        static readonly Caffeine.Jni.JMethod newCall_mid6;
        static readonly Caffeine.Jni.JMethod remoteEquals_mid7;
        static readonly Caffeine.Jni.JMethod remoteHashCode_mid8;
        static readonly Caffeine.Jni.JMethod remoteToString_mid9;
        static readonly Caffeine.Jni.JMethod readExternal_mid10;
        static readonly Caffeine.Jni.JMethod writeExternal_mid11;
        /// <summary>
        /// Public constant carried on the C# side with Java's serialization version value; no JNI
        /// call reads or sets it.
        /// </summary>
        public static readonly long serialVersionUID = -4557750989390278438L;

        static ServerRefJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/ServerRef");
            exportObject_mid0 = clazz.GetMethod("exportObject", "(Ljava/rmi/Remote;Ljava/lang/Object;)Ljava/rmi/server/RemoteStub;");
            getClientHost_mid1 = clazz.GetMethod("getClientHost", "()Ljava/lang/String;");
            // There are two "invoke" handles with the same name; only their descriptors tell them
            // apart. One takes a RemoteCall and returns void, the other takes a Remote, Method,
            // Object[] and long and returns Object.
            invoke_mid2 = clazz.GetMethod("invoke", "(Ljava/rmi/server/RemoteCall;)V");
            invoke_mid3 = clazz.GetMethod("invoke", "(Ljava/rmi/Remote;Ljava/lang/reflect/Method;[Ljava/lang/Object;J)Ljava/lang/Object;");
            done_mid4 = clazz.GetMethod("done", "(Ljava/rmi/server/RemoteCall;)V");
            getRefClass_mid5 = clazz.GetMethod("getRefClass", "(Ljava/io/ObjectOutput;)Ljava/lang/String;");
            newCall_mid6 = clazz.GetMethod("newCall", "(Ljava/rmi/server/RemoteObject;[Ljava/rmi/server/Operation;IJ)Ljava/rmi/server/RemoteCall;");
            remoteEquals_mid7 = clazz.GetMethod("remoteEquals", "(Ljava/rmi/server/RemoteRef;)Z");
            remoteHashCode_mid8 = clazz.GetMethod("remoteHashCode", "()I");
            remoteToString_mid9 = clazz.GetMethod("remoteToString", "()Ljava/lang/String;");
            readExternal_mid10 = clazz.GetMethod("readExternal", "(Ljava/io/ObjectInput;)V");
            writeExternal_mid11 = clazz.GetMethod("writeExternal", "(Ljava/io/ObjectOutput;)V");
        }


        public ServerRefJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public java.rmi.server.RemoteStub exportObject(java.rmi.Remote arg0, java.lang.Object arg1)
        {
            // The result is wrapped in RemoteStubJNIImpl because RemoteStub is abstract here and
            // cannot be instantiated directly.
            return new java.rmi.server.RemoteStubJNIImpl(exportObject_mid0.CallObject(this, arg0, arg1));
        }


        public java.lang.String getClientHost()
        {
            return new java.lang.String(getClientHost_mid1.CallObject(this));
        }


        public void invoke(java.rmi.server.RemoteCall arg0)
        {
            invoke_mid2.CallVoid(this, arg0);
        }


        public java.lang.Object invoke(java.rmi.Remote arg0, java.lang.reflect.Method arg1, java.lang.Object[] arg2, long arg3)
        {
            // The Java result is wrapped as a plain java.lang.Object whatever its real class;
            // callers that need a more specific wrapper must build one from it.
            return new java.lang.Object(invoke_mid3.CallObject(this, arg0, arg1, arg2, arg3));
        }


        public void done(java.rmi.server.RemoteCall arg0)
        {
            done_mid4.CallVoid(this, arg0);
        }


        public java.lang.String getRefClass(java.io.ObjectOutput arg0)
        {
            return new java.lang.String(getRefClass_mid5.CallObject(this, arg0));
        }


        public java.rmi.server.RemoteCall newCall(java.rmi.server.RemoteObject arg0, java.rmi.server.Operation[] arg1, int arg2, long arg3)
        {
            // The returned call object is wrapped in a RemoteCallJNIImpl proxy so its methods also
            // forward to Java.
            return new java.rmi.server.RemoteCallJNIImpl(newCall_mid6.CallObject(this, arg0, arg1, arg2, arg3));
        }


        public bool remoteEquals(java.rmi.server.RemoteRef arg0)
        {
            // The comparison is done by Java's remoteEquals on the other reference, not by C#
            // equality of the proxies.
            return remoteEquals_mid7.CallBoolean(this, arg0);
        }


        public int remoteHashCode()
        {
            return remoteHashCode_mid8.CallInt(this);
        }


        public java.lang.String remoteToString()
        {
            return new java.lang.String(remoteToString_mid9.CallObject(this));
        }


        public void readExternal(java.io.ObjectInput arg0)
        {
            // Forwards deserialization to the Java object, which reads from the given ObjectInput;
            // nothing is read on the C# side.
            readExternal_mid10.CallVoid(this, arg0);
        }


        public void writeExternal(java.io.ObjectOutput arg0)
        {
            // Forwards serialization to Java, which writes this ref's state to the given
            // ObjectOutput.
            writeExternal_mid11.CallVoid(this, arg0);
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Proxy for any Java object that implements java.rmi.server.RMIClientSocketFactory.
    /// </summary>
    public  sealed class RMIClientSocketFactoryJNIImpl : java.lang.Object, RMIClientSocketFactory
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod createSocket_mid0;

        static RMIClientSocketFactoryJNIImpl()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RMIClientSocketFactory");
            createSocket_mid0 = clazz.GetMethod("createSocket", "(Ljava/lang/String;I)Ljava/net/Socket;");
        }


        public RMIClientSocketFactoryJNIImpl(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public java.net.Socket createSocket(java.lang.String arg0, int arg1)
        {
            // The host string and int port go to Java, which creates the socket; the returned
            // reference is wrapped in a java.net.Socket proxy.
            return new java.net.Socket(createSocket_mid0.CallObject(this, arg0, arg1));
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Abstract wrapper for java.rmi.server.RemoteObject. No Java constructor is resolved, so
    /// subclasses must pass a constructor handle or an existing reference.
    /// </summary>
    public abstract class RemoteObject : java.lang.Object, java.rmi.Remote, java.io.Serializable
    {
        new static readonly Caffeine.Jni.JClass  clazz;
        static readonly Caffeine.Jni.JMethod getRef_mid0;
        static readonly Caffeine.Jni.JMethod toStub_mid1;
        static readonly Caffeine.Jni.JMethod equals_mid2;
        static readonly Caffeine.Jni.JMethod toString_mid3;
        static readonly Caffeine.Jni.JMethod hashCode_mid4;

        static RemoteObject()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RemoteObject");
            getRef_mid0 = clazz.GetMethod("getRef", "()Ljava/rmi/server/RemoteRef;");
            // toStub is static in Java, so it is resolved with GetStaticMethod and later called
            // with a null target.
            toStub_mid1 = clazz.GetStaticMethod("toStub", "(Ljava/rmi/Remote;)Ljava/rmi/Remote;");
            equals_mid2 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid3 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid4 = clazz.GetMethod("hashCode", "()I");
        }

        protected RemoteObject(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public RemoteObject(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }

        public virtual java.rmi.server.RemoteRef getRef()
        {
            // Virtual so that subclasses can replace it. The result is wrapped in a
            // RemoteRefJNIImpl proxy.
            return new java.rmi.server.RemoteRefJNIImpl(getRef_mid0.CallObject(this));
        }


        public static java.rmi.Remote toStub(java.rmi.Remote arg0)
        {
            // The null target marks a static call. The returned stub is wrapped in a RemoteJNIImpl
            // proxy.
            return new java.rmi.RemoteJNIImpl(toStub_mid1.CallObject(null, arg0));
        }


        public override bool equals(java.lang.Object arg0)
        {
            // Overrides the base equals so that the comparison runs through RemoteObject's Java
            // equals.
            return equals_mid2.CallBoolean(this, arg0);
        }


        public override java.lang.String toString()
        {
            return new java.lang.String(toString_mid3.CallObject(this));
        }


        public override int hashCode()
        {
            // Overrides the base so that the hash comes from RemoteObject's Java hashCode.
            return hashCode_mid4.CallInt(this);
        }
    }
}

namespace java.rmi.server
{
    /// <summary>
    /// Abstract wrapper for java.rmi.server.RemoteStub. It resolves only its class handle and
    /// inherits all forwarding methods from RemoteObject.
    /// </summary>
    public abstract class RemoteStub : java.rmi.server.RemoteObject
    {
        new static readonly Caffeine.Jni.JClass  clazz;

        static RemoteStub()
        {
            // Only the class handle is needed; the inherited methods use handles resolved on
            // RemoteObject, which are valid for RemoteStub instances too.
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/server/RemoteStub");
        }

        protected RemoteStub(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        public RemoteStub(Caffeine.Jni.JObject other) : base(other)
        {
        }

        public new static  Caffeine.Jni.JClass  JClass
        {
            get { return clazz; }
        }
    }
}
