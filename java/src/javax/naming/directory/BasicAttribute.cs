/*
 * Wraps the Java BasicAttribute class so C# code can create instances through its Java
 * constructors and call its methods through JNI. The static constructor resolves the class, four
 * constructor handles and one handle per Java method. Each public constructor picks a handle and
 * passes it with its arguments to the base class. Unlike the interface wrappers, this class is not
 * sealed, its methods are virtual, and a protected constructor lets a subclass pass its own
 * constructor handle. Method results are wrapped in C# types, and results typed as interfaces use
 * the JNIImpl classes.
 */
namespace javax.naming.directory
{
        using System;
        public class BasicAttribute:java.lang.Object,Attribute,java.lang.Cloneable,java.io.Serializable
        {
                /// <summary>
                /// This handle is for the concrete Java class, so its constructors can be resolved
                /// as well as its methods.
                /// </summary>
                private static readonly Caffeine.Jni.JClass clazz;
                /// <summary>
                /// One handle per Java constructor, numbered in lookup order. The descriptor in the
                /// static constructor shows which parameters each one takes.
                /// </summary>
                private static readonly Caffeine.Jni.JConstructor ctor0;
                private static readonly Caffeine.Jni.JConstructor ctor1;
                private static readonly Caffeine.Jni.JConstructor ctor2;
                private static readonly Caffeine.Jni.JConstructor ctor3;
                private static readonly Caffeine.Jni.JMethod add_mid0;
                private static readonly Caffeine.Jni.JMethod add_mid1;
                private static readonly Caffeine.Jni.JMethod remove_mid2;
                private static readonly Caffeine.Jni.JMethod remove_mid3;
                private static readonly Caffeine.Jni.JMethod get_mid4;
                private static readonly Caffeine.Jni.JMethod get_mid5;
                private static readonly Caffeine.Jni.JMethod clone_mid6;
                private static readonly Caffeine.Jni.JMethod clear_mid7;
                private static readonly Caffeine.Jni.JMethod contains_mid8;
                private static readonly Caffeine.Jni.JMethod size_mid9;
                private static readonly Caffeine.Jni.JMethod set_mid10;
                private static readonly Caffeine.Jni.JMethod getID_mid11;
                private static readonly Caffeine.Jni.JMethod getAll_mid12;
                private static readonly Caffeine.Jni.JMethod getAttributeDefinition_mid13;
                private static readonly Caffeine.Jni.JMethod getAttributeSyntaxDefinition_mid14;
                private static readonly Caffeine.Jni.JMethod isOrdered_mid15;
                private static readonly Caffeine.Jni.JMethod equals_mid16;
                private static readonly Caffeine.Jni.JMethod toString_mid17;
                private static readonly Caffeine.Jni.JMethod hashCode_mid18;
                /// <summary>
                /// Runs once, before first use. If any lookup throws, C# marks the type as failed,
                /// and every later use throws TypeInitializationException.
                /// </summary>
                static BasicAttribute()
                {
                        clazz = Caffeine.Jni.JClass.ForName("javax/naming/directory/BasicAttribute");
                        // In these descriptors Z is boolean and V is the void return of a
                        // constructor, so ctor0 takes a String and a boolean.
                        ctor0 = clazz.GetConstructor("(Ljava/lang/String;Z)V");
                        ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
                        ctor2 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;Z)V");
                        ctor3 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Object;)V");
                        add_mid0 = clazz.GetMethod("add", "(Ljava/lang/Object;)Z");
                        add_mid1 = clazz.GetMethod("add", "(ILjava/lang/Object;)V");
                        remove_mid2 = clazz.GetMethod("remove", "(Ljava/lang/Object;)Z");
                        remove_mid3 = clazz.GetMethod("remove", "(I)Ljava/lang/Object;");
                        get_mid4 = clazz.GetMethod("get", "()Ljava/lang/Object;");
                        get_mid5 = clazz.GetMethod("get", "(I)Ljava/lang/Object;");
                        clone_mid6 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
                        clear_mid7 = clazz.GetMethod("clear", "()V");
                        contains_mid8 = clazz.GetMethod("contains", "(Ljava/lang/Object;)Z");
                        size_mid9 = clazz.GetMethod("size", "()I");
                        set_mid10 = clazz.GetMethod("set", "(ILjava/lang/Object;)Ljava/lang/Object;");
                        getID_mid11 = clazz.GetMethod("getID", "()Ljava/lang/String;");
                        getAll_mid12 = clazz.GetMethod("getAll", "()Ljavax/naming/NamingEnumeration;");
                        getAttributeDefinition_mid13 = clazz.GetMethod("getAttributeDefinition", "()Ljavax/naming/directory/DirContext;");
                        getAttributeSyntaxDefinition_mid14 = clazz.GetMethod("getAttributeSyntaxDefinition", "()Ljavax/naming/directory/DirContext;");
                        isOrdered_mid15 = clazz.GetMethod("isOrdered", "()Z");
                        equals_mid16 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
                        toString_mid17 = clazz.GetMethod("toString", "()Ljava/lang/String;");
                        hashCode_mid18 = clazz.GetMethod("hashCode", "()I");
                }
                /// <summary>
                /// The first element is cast to object so that new[] infers object[]. Without that
                /// cast, a String and a bool have no common element type and the array would not
                /// compile. The bool is boxed into the array.
                /// </summary>
                public BasicAttribute(java.lang.String arg0, bool arg1):base(ctor0, new[] {(object)arg0, arg1})
                {
                }
                public BasicAttribute(java.lang.String arg0):base(ctor1, new[] {(object)arg0})
                {
                }
                /// <summary>
                /// Arguments follow the descriptor order: the id string, then the value object,
                /// then the boolean.
                /// </summary>
                public BasicAttribute(java.lang.String arg0, java.lang.Object arg1, bool arg2):base(ctor2, new[] {(object)arg0, (object)arg1, arg2})
                {
                }
                public BasicAttribute(java.lang.String arg0, java.lang.Object arg1):base(ctor3, new[] {(object)arg0, (object)arg1})
                {
                }
                /// <summary>
                /// Lets a subclass supply its own constructor handle and arguments; the base class
                /// builds the Java object.
                /// </summary>
                protected BasicAttribute(Caffeine.Jni.JConstructor ctr, params object[] args):base(ctr, args)
                {
                }
                /// <summary>
                /// Wraps an existing Java reference without calling any Java constructor.
                /// </summary>
                public BasicAttribute(Caffeine.Jni.JObject other):base(other)
                {
                }
                public static Caffeine.Jni.JClass JClass
                {
                        get
                        {
                                return clazz;
                        }
                }
                /// <summary>
                /// Returns the Java boolean result directly, without wrapping it.
                /// </summary>
                public virtual bool add(java.lang.Object arg0)
                {
                        return add_mid0.CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public virtual void add(int arg0, java.lang.Object arg1)
                {
                        add_mid1.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                /// <summary>
                /// C# picks this overload, which returns a bool, for an argument whose static type
                /// is java.lang.Object. An int argument picks remove(int) below, which returns the
                /// removed value.
                /// </summary>
                public virtual bool remove(java.lang.Object arg0)
                {
                        return remove_mid2.CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public virtual java.lang.Object remove(int arg0)
                {
                        return new java.lang.Object(remove_mid3.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// The get with no arguments uses get_mid4; get(int) uses get_mid5 with the boxed
                /// index.
                /// </summary>
                public virtual java.lang.Object get()
                {
                        return new java.lang.Object(get_mid4.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public virtual java.lang.Object get(int arg0)
                {
                        return new java.lang.Object(get_mid5.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// On the C# side the copy is typed only as java.lang.Object, not as
                /// BasicAttribute.
                /// </summary>
                public virtual java.lang.Object clone()
                {
                        return new java.lang.Object(clone_mid6.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public virtual void clear()
                {
                        clear_mid7.CallVoid((Caffeine.Jni.JObject)this, new object[] {});
                }
                public virtual bool contains(java.lang.Object arg0)
                {
                        return contains_mid8.CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
                }
                /// <summary>
                /// Returns the Java int directly.
                /// </summary>
                public virtual int size()
                {
                        return size_mid9.CallInt((Caffeine.Jni.JObject)this, new object[] {});
                }
                /// <summary>
                /// The index goes first and the value second, matching
                /// (ILjava/lang/Object;)Ljava/lang/Object;. The returned reference is wrapped as
                /// java.lang.Object.
                /// </summary>
                public virtual java.lang.Object set(int arg0, java.lang.Object arg1)
                {
                        return new java.lang.Object(set_mid10.CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
                }
                public virtual java.lang.String getID()
                {
                        return new java.lang.String(getID_mid11.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                /// <summary>
                /// The enumeration is an interface in Java, so it is wrapped in
                /// NamingEnumerationJNIImpl.
                /// </summary>
                public virtual NamingEnumeration getAll()
                {
                        return new NamingEnumerationJNIImpl(getAll_mid12.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                /// <summary>
                /// Both definition getters wrap the returned Java reference in DirContextJNIImpl.
                /// </summary>
                public virtual DirContext getAttributeDefinition()
                {
                        return new DirContextJNIImpl(getAttributeDefinition_mid13.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public virtual DirContext getAttributeSyntaxDefinition()
                {
                        return new DirContextJNIImpl(getAttributeSyntaxDefinition_mid14.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public virtual bool isOrdered()
                {
                        return isOrdered_mid15.CallBoolean((Caffeine.Jni.JObject)this, new object[] {});
                }
                /// <summary>
                /// This method, toString and hashCode override the java.lang.Object members and
                /// forward to the Java class's own methods, so comparison and hashing follow the
                /// Java side.
                /// </summary>
                public override bool equals(java.lang.Object arg0)
                {
                        return equals_mid16.CallBoolean((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public override java.lang.String toString()
                {
                        return new java.lang.String(toString_mid17.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                public override int hashCode()
                {
                        return hashCode_mid18.CallInt((Caffeine.Jni.JObject)this, new object[] {});
                }
        }
}
