/*
 * Exposes a Java naming context, held through a JNI reference, to C# code. Each method forwards
 * its arguments to the matching Java method and wraps what comes back. The static constructor
 * resolves the Java interface and one handle per Java overload, so most operations come in pairs
 * that differ only in taking a Java String or a Name. Results whose Java type is an interface are
 * wrapped in the matching JNIImpl class, and concrete results are wrapped in their own class. The
 * wrapped reference is the only instance state, so every call goes straight to the Java side.
 */
namespace javax.naming
{
        using System;
        public sealed class ContextJNIImpl:java.lang.Object,Context
        {
                /// <summary>
                /// The handles below are resolved against the Context interface, not against one
                /// implementing class.
                /// </summary>
                private static readonly Caffeine.Jni.JClass clazz;
                /// <summary>
                /// Overloaded Java methods get one handle each, numbered in lookup order, and the
                /// number does not tell which overload it is. For example, list_mid0 takes a String
                /// but rebind_mid3 takes a Name, so check the descriptor before reusing a handle.
                /// </summary>
                private static readonly Caffeine.Jni.JMethod list_mid0;
                private static readonly Caffeine.Jni.JMethod list_mid1;
                private static readonly Caffeine.Jni.JMethod close_mid2;
                private static readonly Caffeine.Jni.JMethod rebind_mid3;
                private static readonly Caffeine.Jni.JMethod rebind_mid4;
                private static readonly Caffeine.Jni.JMethod lookup_mid5;
                private static readonly Caffeine.Jni.JMethod lookup_mid6;
                private static readonly Caffeine.Jni.JMethod bind_mid7;
                private static readonly Caffeine.Jni.JMethod bind_mid8;
                private static readonly Caffeine.Jni.JMethod rename_mid9;
                private static readonly Caffeine.Jni.JMethod rename_mid10;
                private static readonly Caffeine.Jni.JMethod unbind_mid11;
                private static readonly Caffeine.Jni.JMethod unbind_mid12;
                private static readonly Caffeine.Jni.JMethod addToEnvironment_mid13;
                private static readonly Caffeine.Jni.JMethod composeName_mid14;
                private static readonly Caffeine.Jni.JMethod composeName_mid15;
                private static readonly Caffeine.Jni.JMethod createSubcontext_mid16;
                private static readonly Caffeine.Jni.JMethod createSubcontext_mid17;
                private static readonly Caffeine.Jni.JMethod destroySubcontext_mid18;
                private static readonly Caffeine.Jni.JMethod destroySubcontext_mid19;
                private static readonly Caffeine.Jni.JMethod getEnvironment_mid20;
                private static readonly Caffeine.Jni.JMethod getNameInNamespace_mid21;
                private static readonly Caffeine.Jni.JMethod getNameParser_mid22;
                private static readonly Caffeine.Jni.JMethod getNameParser_mid23;
                private static readonly Caffeine.Jni.JMethod listBindings_mid24;
                private static readonly Caffeine.Jni.JMethod listBindings_mid25;
                private static readonly Caffeine.Jni.JMethod lookupLink_mid26;
                private static readonly Caffeine.Jni.JMethod lookupLink_mid27;
                private static readonly Caffeine.Jni.JMethod removeFromEnvironment_mid28;
                /// <summary>
                /// Runs once, before first use. The String and Name overloads differ only in the
                /// descriptor, (Ljava/lang/String;) versus (Ljavax/naming/Name;), so a wrong
                /// descriptor binds the other overload or none at all.
                /// </summary>
                static ContextJNIImpl()
                {
                        clazz = Caffeine.Jni.JClass.ForName("javax/naming/Context");
                        list_mid0 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
                        list_mid1 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
                        close_mid2 = clazz.GetMethod("close", "()V");
                        rebind_mid3 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
                        rebind_mid4 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
                        lookup_mid5 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
                        lookup_mid6 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
                        bind_mid7 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
                        bind_mid8 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
                        rename_mid9 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
                        rename_mid10 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
                        unbind_mid11 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
                        unbind_mid12 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
                        addToEnvironment_mid13 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
                        composeName_mid14 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
                        composeName_mid15 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
                        createSubcontext_mid16 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
                        createSubcontext_mid17 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
                        destroySubcontext_mid18 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
                        destroySubcontext_mid19 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
                        getEnvironment_mid20 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
                        getNameInNamespace_mid21 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
                        getNameParser_mid22 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
                        getNameParser_mid23 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
                        listBindings_mid24 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
                        listBindings_mid25 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
                        lookupLink_mid26 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
                        lookupLink_mid27 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
                        removeFromEnvironment_mid28 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
                }
                /// <summary>
                /// Wraps a Java reference obtained elsewhere, such as the reference
                /// createSubcontext returns.
                /// </summary>
                public ContextJNIImpl(Caffeine.Jni.JObject other):base(other)
                {
                }
                /// <summary>
                /// Returns the interface handle cached by the static constructor, which all
                /// instances share.
                /// </summary>
                public static Caffeine.Jni.JClass JClass
                {
                        get
                        {
                                return clazz;
                        }
                }
                /// <summary>
                /// Passes the name string as the only call argument. The Java return type is an
                /// interface, so the result is wrapped in NamingEnumerationJNIImpl.
                /// </summary>
                public NamingEnumeration list(java.lang.String arg0)
                {
                        return new NamingEnumerationJNIImpl(list_mid0.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// Works like the String form but is bound to the Name descriptor. C# picks this
                /// overload when the argument's static type is Name.
                /// </summary>
                public NamingEnumeration list(Name arg0)
                {
                        return new NamingEnumerationJNIImpl(list_mid1.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// The Java method takes no arguments, so an empty array is passed, and there is no
                /// result to wrap.
                /// </summary>
                public void close()
                {
                        close_mid2.CallVoid((Caffeine.Jni.JObject)this, new object[] {});
                }
                /// <summary>
                /// The Name goes first and the object second, matching
                /// (Ljavax/naming/Name;Ljava/lang/Object;)V.
                /// </summary>
                public void rebind(Name arg0, java.lang.Object arg1)
                {
                        rebind_mid3.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                public void rebind(java.lang.String arg0, java.lang.Object arg1)
                {
                        rebind_mid4.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                /// <summary>
                /// The result is wrapped as a plain java.lang.Object whatever its Java class, so
                /// its C# static type says no more than Object.
                /// </summary>
                public java.lang.Object lookup(Name arg0)
                {
                        return new java.lang.Object(lookup_mid5.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                public java.lang.Object lookup(java.lang.String arg0)
                {
                        return new java.lang.Object(lookup_mid6.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// Here bind_mid7 is the String overload and bind_mid8 the Name one, the reverse of
                /// the rebind numbering.
                /// </summary>
                public void bind(java.lang.String arg0, java.lang.Object arg1)
                {
                        bind_mid7.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                public void bind(Name arg0, java.lang.Object arg1)
                {
                        bind_mid8.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                /// <summary>
                /// Both arguments are Strings; the two names always share one form, because there
                /// is no overload that mixes String and Name.
                /// </summary>
                public void rename(java.lang.String arg0, java.lang.String arg1)
                {
                        rename_mid9.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                public void rename(Name arg0, Name arg1)
                {
                        rename_mid10.CallVoid((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1);
                }
                /// <summary>
                /// unbind_mid11 takes a Name and unbind_mid12 takes a String, as the descriptors in
                /// the static constructor show.
                /// </summary>
                public void unbind(Name arg0)
                {
                        unbind_mid11.CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public void unbind(java.lang.String arg0)
                {
                        unbind_mid12.CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
                }
                /// <summary>
                /// The property name and value are passed in descriptor order, and the Java result
                /// is wrapped as java.lang.Object.
                /// </summary>
                public java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1)
                {
                        return new java.lang.Object(addToEnvironment_mid13.CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
                }
                /// <summary>
                /// Name is an interface, so the result is wrapped in NameJNIImpl; the String
                /// overload below returns a java.lang.String instead.
                /// </summary>
                public Name composeName(Name arg0, Name arg1)
                {
                        return new NameJNIImpl(composeName_mid14.CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
                }
                public java.lang.String composeName(java.lang.String arg0, java.lang.String arg1)
                {
                        return new java.lang.String(composeName_mid15.CallObject((Caffeine.Jni.JObject)this, (object)arg0, (object)arg1));
                }
                /// <summary>
                /// The new subcontext comes back as a Java Context reference. It is wrapped in
                /// another ContextJNIImpl, which shares this class's static handles.
                /// </summary>
                public Context createSubcontext(Name arg0)
                {
                        return new ContextJNIImpl(createSubcontext_mid16.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                public Context createSubcontext(java.lang.String arg0)
                {
                        return new ContextJNIImpl(createSubcontext_mid17.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// A void call: the String form uses mid18 and the Name form uses mid19.
                /// </summary>
                public void destroySubcontext(java.lang.String arg0)
                {
                        destroySubcontext_mid18.CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
                }
                public void destroySubcontext(Name arg0)
                {
                        destroySubcontext_mid19.CallVoid((Caffeine.Jni.JObject)this, (object)arg0);
                }
                /// <summary>
                /// The result is wrapped in the concrete java.util.Hashtable class that the
                /// descriptor names.
                /// </summary>
                public java.util.Hashtable getEnvironment()
                {
                        return new java.util.Hashtable(getEnvironment_mid20.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                /// <summary>
                /// No argument is passed; the Java String result is wrapped in java.lang.String.
                /// </summary>
                public java.lang.String getNameInNamespace()
                {
                        return new java.lang.String(getNameInNamespace_mid21.CallObject((Caffeine.Jni.JObject)this, new object[] {}));
                }
                /// <summary>
                /// Parsers come back as interface references and are wrapped in NameParserJNIImpl.
                /// </summary>
                public NameParser getNameParser(java.lang.String arg0)
                {
                        return new NameParserJNIImpl(getNameParser_mid22.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                public NameParser getNameParser(Name arg0)
                {
                        return new NameParserJNIImpl(getNameParser_mid23.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// Wraps the result the same way as list but goes through the listBindings handles:
                /// mid24 for Name and mid25 for String.
                /// </summary>
                public NamingEnumeration listBindings(Name arg0)
                {
                        return new NamingEnumerationJNIImpl(listBindings_mid24.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                public NamingEnumeration listBindings(java.lang.String arg0)
                {
                        return new NamingEnumerationJNIImpl(listBindings_mid25.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// Works like lookup but goes through the lookupLink handles; the result is wrapped
                /// as java.lang.Object.
                /// </summary>
                public java.lang.Object lookupLink(java.lang.String arg0)
                {
                        return new java.lang.Object(lookupLink_mid26.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                public java.lang.Object lookupLink(Name arg0)
                {
                        return new java.lang.Object(lookupLink_mid27.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
                /// <summary>
                /// Passes one String argument and wraps the returned reference as java.lang.Object.
                /// </summary>
                public java.lang.Object removeFromEnvironment(java.lang.String arg0)
                {
                        return new java.lang.Object(removeFromEnvironment_mid28.CallObject((Caffeine.Jni.JObject)this, (object)arg0));
                }
        }
}
