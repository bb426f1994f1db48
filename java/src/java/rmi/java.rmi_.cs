/*
 * Wraps java.rmi.Naming and java.rmi.MarshalledObject. Naming has only static members: each
 * forwards a name string, plus a Remote object for bind and rebind, to the Java static method with
 * a null target, and wraps results as a String array or a RemoteJNIImpl. MarshalledObject can
 * create a new Java object from any java.lang.Object through its one cached constructor, and get
 * returns the held value as a generic Object wrapper. Both classes resolve their handles once in a
 * static constructor.
 */
namespace java.rmi
{
    using global::System;
    using global::Caffeine.Jni;

    public sealed class Naming : global::java.lang.Object
    {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JMethod list_mid0;
        private static readonly Caffeine.Jni.JMethod rebind_mid1;
        private static readonly Caffeine.Jni.JMethod lookup_mid2;
        private static readonly Caffeine.Jni.JMethod bind_mid3;
        private static readonly Caffeine.Jni.JMethod unbind_mid4;
        
        static Naming()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/Naming");
            list_mid0 = clazz.GetStaticMethod("list", "(Ljava/lang/String;)[Ljava/lang/String;");
            rebind_mid1 = clazz.GetStaticMethod("rebind", "(Ljava/lang/String;Ljava/rmi/Remote;)V");
            lookup_mid2 = clazz.GetStaticMethod("lookup", "(Ljava/lang/String;)Ljava/rmi/Remote;");
            bind_mid3 = clazz.GetStaticMethod("bind", "(Ljava/lang/String;Ljava/rmi/Remote;)V");
            unbind_mid4 = clazz.GetStaticMethod("unbind", "(Ljava/lang/String;)V");
        }
        
        protected Naming(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public Naming(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public static global::java.lang.String[] list(global::java.lang.String arg0)
        {
            // The Java String array is wrapped in JObjectArray, and its Elements are cast through
            // System.Array; the cast succeeds at run time only if Elements is a String array.
            return (global::java.lang.String[])(System.Array)new Caffeine.Jni.JObjectArray(list_mid0.CallObject(null, arg0)).Elements;
        }
        
        /// <summary>
        /// In the Java API, rebind replaces any existing binding for the name, while bind below
        /// fails if the name is already bound.
        /// </summary>
        public static void rebind(global::java.lang.String arg0, global::java.rmi.Remote arg1)
        {
            rebind_mid1.CallVoid(null, arg0, arg1);
        }
        
        public static global::java.rmi.Remote lookup(global::java.lang.String arg0)
        {
            // The object found is wrapped as RemoteJNIImpl, so callers get only the Remote
            // interface, whatever the actual type of the Java object.
            return new RemoteJNIImpl(lookup_mid2.CallObject(null, arg0));
        }
        
        public static void bind(global::java.lang.String arg0, global::java.rmi.Remote arg1)
        {
            bind_mid3.CallVoid(null, arg0, arg1);
        }
        
        public static void unbind(global::java.lang.String arg0)
        {
            unbind_mid4.CallVoid(null, arg0);
        }
    }

    public sealed class MarshalledObject : global::java.lang.Object, global::java.io.Serializable
    {
        private static readonly Caffeine.Jni.JClass clazz;
        
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JMethod get_mid0;
        private static readonly Caffeine.Jni.JMethod equals_mid1;
        private static readonly Caffeine.Jni.JMethod hashCode_mid2;
        
        static MarshalledObject()
        {
            clazz = Caffeine.Jni.JClass.ForName("java/rmi/MarshalledObject");
            
            ctor0 = clazz.GetConstructor("(Ljava/lang/Object;)V");
            get_mid0 = clazz.GetMethod("get", "()Ljava/lang/Object;");
            equals_mid1 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            hashCode_mid2 = clazz.GetMethod("hashCode", "()I");
        }
        
        /// <summary>
        /// arg0 can be any Java object and is passed straight to the Java constructor, which
        /// marshals it when the object is built.
        /// </summary>
        public MarshalledObject(global::java.lang.Object arg0) : base(ctor0, arg0)
        {
            
        }
        
        protected MarshalledObject(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
        
        public MarshalledObject(Caffeine.Jni.JObject other) : base(other) { }
        
        public static Caffeine.Jni.JClass JClass 
        {
            get 
            {
                return clazz;
            }
        }
        
        public global::java.lang.Object get()
        {
            // The held value comes back as a plain java.lang.Object wrapper, so its Java class is
            // not reflected in the .NET type.
            return new global::java.lang.Object(get_mid0.CallObject(this));
        }
        
        public override bool equals(global::java.lang.Object arg0)
        {
            return equals_mid1.CallBoolean(this, arg0);
        }
        
        public override int hashCode()
        {
            return hashCode_mid2.CallInt(this);
        }
    }
}
