/*
 * Wraps a Java object that implements javax.naming.event.EventDirContext so that C# code can call
 * its methods through JNI. The static constructor resolves the Java interface once. It then looks
 * up each method by name and JNI type signature and caches each handle in a static readonly field.
 * Each public method passes this wrapper as the receiver, followed by its own arguments, to the
 * matching cached handle. Methods whose Java signature returns an object wrap the returned JObject
 * in a C# type that fits that return type, so the result can be called the same way in turn.
 */
using System;

namespace javax.naming.event_
{
	/// <summary>
	/// Sealed, so every instance is exactly this wrapper; the Java reference goes to the
	/// java.lang.Object base through the constructor, and the members here add only method dispatch
	/// on top of it.
	/// </summary>
	public sealed class EventDirContextJNIImpl : java.lang.Object, EventDirContext
	{
		/// <summary>
		/// Handle to the Java interface, shared by all instances; it is set once in the static
		/// constructor and is also exposed through the JClass property.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		
		/// <summary>
		/// C# runs this once, before the first instance is created or any static member is read, so
		/// every cached handle below is set before any wrapper method can use it. The handle fields
		/// are declared further down with no initializers, so this constructor is their only
		/// assignment; a new wrapped method needs both a field and a lookup here.
		/// </summary>
		static EventDirContextJNIImpl()
		{
			// The name uses JNI slash notation and keeps the Java package spelling event, which
			// differs from the C# namespace event_ that holds this class.
			clazz = Caffeine.Jni.JClass.ForName("javax/naming/event/EventDirContext");
			addNamingListener_mid0 = clazz.GetMethod("addNamingListener", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;Ljavax/naming/event/NamingListener;)V");
			addNamingListener_mid1 = clazz.GetMethod("addNamingListener", "(Ljavax/naming/Name;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;Ljavax/naming/event/NamingListener;)V");
			addNamingListener_mid2 = clazz.GetMethod("addNamingListener", "(Ljava/lang/String;Ljava/lang/String;Ljavax/naming/directory/SearchControls;Ljavax/naming/event/NamingListener;)V");
			addNamingListener_mid3 = clazz.GetMethod("addNamingListener", "(Ljavax/naming/Name;Ljava/lang/String;Ljavax/naming/directory/SearchControls;Ljavax/naming/event/NamingListener;)V");
			addNamingListener_mid4 = clazz.GetMethod("addNamingListener", "(Ljavax/naming/Name;ILjavax/naming/event/NamingListener;)V");
			addNamingListener_mid5 = clazz.GetMethod("addNamingListener", "(Ljava/lang/String;ILjavax/naming/event/NamingListener;)V");
			removeNamingListener_mid6 = clazz.GetMethod("removeNamingListener", "(Ljavax/naming/event/NamingListener;)V");
			// The descriptor ()Z has no parameters and a boolean result, so targetMustExist
			// invokes it with CallBoolean rather than CallObject.
			targetMustExist_mid7 = clazz.GetMethod("targetMustExist", "()Z");
			list_mid8 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			list_mid9 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
			// The descriptor ()V takes nothing and returns nothing, so close forwards only the
			// receiver.
			close_mid10 = clazz.GetMethod("close", "()V");
			rebind_mid11 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
			rebind_mid12 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
			lookup_mid13 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
			lookup_mid14 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
			bind_mid15 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
			bind_mid16 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
			rename_mid17 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
			rename_mid18 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
			unbind_mid19 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
			unbind_mid20 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
			addToEnvironment_mid21 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
			// The two composeName overloads differ in their return types as well: this one returns
			// Ljavax/naming/Name; and the next returns Ljava/lang/String;, and each C# overload
			// wraps its result to match.
			composeName_mid22 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
			composeName_mid23 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			// createSubcontext is looked up here with a Context return and again further down with
			// an extra Attributes parameter and a DirContext return; the four lookups are separate
			// handles.
			createSubcontext_mid24 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
			createSubcontext_mid25 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
			destroySubcontext_mid26 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
			destroySubcontext_mid27 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
			// The return type is java/util/Hashtable, which getEnvironment wraps in the C#
			// Hashtable type.
			getEnvironment_mid28 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
			getNameInNamespace_mid29 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
			getNameParser_mid30 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
			getNameParser_mid31 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
			listBindings_mid32 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
			listBindings_mid33 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			lookupLink_mid34 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
			lookupLink_mid35 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
			removeFromEnvironment_mid36 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
			// The rebind and bind forms with a trailing Attributes parameter get their own fields,
			// apart from the two-argument forms looked up earlier.
			rebind_mid37 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
			rebind_mid38 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
			bind_mid39 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
			bind_mid40 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;Ljavax/naming/directory/Attributes;)V");
			// Eight search overloads are looked up. They vary in taking a Name or a String, then
			// either an Attributes set with or without a String[] of attribute names, or a filter
			// String with SearchControls and an optional Object[] of filter arguments.
			search_mid41 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			search_mid42 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;[Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			search_mid43 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
			search_mid44 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;[Ljava/lang/Object;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
			search_mid45 = clazz.GetMethod("search", "(Ljava/lang/String;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
			search_mid46 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
			search_mid47 = clazz.GetMethod("search", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/NamingEnumeration;");
			search_mid48 = clazz.GetMethod("search", "(Ljavax/naming/Name;Ljava/lang/String;Ljavax/naming/directory/SearchControls;)Ljavax/naming/NamingEnumeration;");
			getAttributes_mid49 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;)Ljavax/naming/directory/Attributes;");
			getAttributes_mid50 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
			getAttributes_mid51 = clazz.GetMethod("getAttributes", "(Ljavax/naming/Name;[Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
			getAttributes_mid52 = clazz.GetMethod("getAttributes", "(Ljava/lang/String;)Ljavax/naming/directory/Attributes;");
			createSubcontext_mid53 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
			createSubcontext_mid54 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;Ljavax/naming/directory/Attributes;)Ljavax/naming/directory/DirContext;");
			getSchema_mid55 = clazz.GetMethod("getSchema", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
			getSchema_mid56 = clazz.GetMethod("getSchema", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
			getSchemaClassDefinition_mid57 = clazz.GetMethod("getSchemaClassDefinition", "(Ljavax/naming/Name;)Ljavax/naming/directory/DirContext;");
			getSchemaClassDefinition_mid58 = clazz.GetMethod("getSchemaClassDefinition", "(Ljava/lang/String;)Ljavax/naming/directory/DirContext;");
			modifyAttributes_mid59 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;[Ljavax/naming/directory/ModificationItem;)V");
			modifyAttributes_mid60 = clazz.GetMethod("modifyAttributes", "(Ljavax/naming/Name;ILjavax/naming/directory/Attributes;)V");
			modifyAttributes_mid61 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;ILjavax/naming/directory/Attributes;)V");
			modifyAttributes_mid62 = clazz.GetMethod("modifyAttributes", "(Ljava/lang/String;[Ljavax/naming/directory/ModificationItem;)V");
		}
		
		/// <summary>
		/// Only forwards the reference to the base constructor; this wrapper is then the receiver
		/// passed to every cached method handle.
		/// </summary>
		public EventDirContextJNIImpl(Caffeine.Jni.JObject other) : base(other)
		{
		}

		/// <summary>
		/// Gives other code the resolved interface handle so that it does not repeat the lookup by
		/// name.
		/// </summary>
		public static Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// The numeric suffix counts lookups in the static constructor across all method names, so
		/// mid0 to mid5 are the six addNamingListener overloads in lookup order.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid0;
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid1;
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid2;
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid3;
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid4;
		private static readonly Caffeine.Jni.JMethod addNamingListener_mid5;
		private static readonly Caffeine.Jni.JMethod removeNamingListener_mid6;
		public void addNamingListener(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3, NamingListener arg4)
		{
			// Arguments are forwarded after the receiver in declaration order, which must match
			// mid0's descriptor: String, String, Object[], SearchControls, NamingListener.
			addNamingListener_mid0.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}
		public void addNamingListener(Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3, NamingListener arg4)
		{
			// Same as the String form above except for the first argument, so the Name overload
			// selects mid1's descriptor.
			addNamingListener_mid1.CallVoid(this, arg0, arg1, arg2, arg3, arg4);
		}
		public void addNamingListener(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2, NamingListener arg3)
		{
			// This form has no Object[] of filter arguments, so four arguments are forwarded to
			// match mid2.
			addNamingListener_mid2.CallVoid(this, arg0, arg1, arg2, arg3);
		}
		public void addNamingListener(Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2, NamingListener arg3)
		{
			addNamingListener_mid3.CallVoid(this, arg0, arg1, arg2, arg3);
		}
		public void addNamingListener(Name arg0, int arg1, NamingListener arg2)
		{
			addNamingListener_mid4.CallVoid(this, arg0, arg1, arg2);
		}
		public void addNamingListener(java.lang.String arg0, int arg1, NamingListener arg2)
		{
			// Same as the Name form above with a String first argument, which matches mid5's
			// descriptor.
			addNamingListener_mid5.CallVoid(this, arg0, arg1, arg2);
		}
		public void removeNamingListener(NamingListener arg0)
		{
			// Takes only the listener, so removal is keyed by the listener alone, not by the name
			// or the filter it was added with.
			removeNamingListener_mid6.CallVoid(this, arg0);
		}

		/// <summary>
		/// Resolved with descriptor ()Z in the static constructor.
		/// </summary>
		private static readonly Caffeine.Jni.JMethod targetMustExist_mid7;
		/// <summary>
		/// CallBoolean already returns the Java boolean as a C# bool.
		/// </summary>
		public bool targetMustExist()
		{
			return targetMustExist_mid7.CallBoolean(this);
		}

		private static readonly Caffeine.Jni.JMethod list_mid8;
		private static readonly Caffeine.Jni.JMethod list_mid9;
		/// <summary>
		/// list_mid8 takes a String and list_mid9 takes a Name; both return a NamingEnumeration
		/// reference.
		/// </summary>
		public NamingEnumeration list(java.lang.String arg0)
		{
			// The raw JObject from CallObject is wrapped in NamingEnumerationJNIImpl, so the
			// caller gets a wrapper it can use through the NamingEnumeration interface rather than
			// a bare reference.
			return (NamingEnumeration) new NamingEnumerationJNIImpl(list_mid8.CallObject(this, arg0));
		}
		public NamingEnumeration list(Name arg0)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(list_mid9.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod close_mid10;
		public void close()
		{
			// Forwards to Java and leaves this wrapper and the shared static handles as they are.
			close_mid10.CallVoid(this);
		}

		private static readonly Caffeine.Jni.JMethod rebind_mid11;
		private static readonly Caffeine.Jni.JMethod rebind_mid12;
		/// <summary>
		/// Which Java overload runs depends on the static C# type of arg0: a Name selects mid11 and
		/// a java.lang.String selects mid12.
		/// </summary>
		public void rebind(Name arg0, java.lang.Object arg1)
		{
			rebind_mid11.CallVoid(this, arg0, arg1);
		}
		public void rebind(java.lang.String arg0, java.lang.Object arg1)
		{
			rebind_mid12.CallVoid(this, arg0, arg1);
		}

		private static readonly Caffeine.Jni.JMethod lookup_mid13;
		private static readonly Caffeine.Jni.JMethod lookup_mid14;
		public java.lang.Object lookup(Name arg0)
		{
			// The result is wrapped as a plain java.lang.Object whatever the bound object's Java
			// class, so a caller that needs a narrower type must wrap the reference again in the
			// matching wrapper.
			return new java.lang.Object(lookup_mid13.CallObject(this, arg0));
		}
		public java.lang.Object lookup(java.lang.String arg0)
		{
			return new java.lang.Object(lookup_mid14.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod bind_mid15;
		private static readonly Caffeine.Jni.JMethod bind_mid16;
		/// <summary>
		/// bind_mid15 is the String form and bind_mid16 is the Name form; the String form's field
		/// comes first here, unlike lookup just above.
		/// </summary>
		public void bind(java.lang.String arg0, java.lang.Object arg1)
		{
			bind_mid15.CallVoid(this, arg0, arg1);
		}
		public void bind(Name arg0, java.lang.Object arg1)
		{
			bind_mid16.CallVoid(this, arg0, arg1);
		}

		private static readonly Caffeine.Jni.JMethod rename_mid17;
		private static readonly Caffeine.Jni.JMethod rename_mid18;
		public void rename(java.lang.String arg0, java.lang.String arg1)
		{
			// Both names must be of the same kind, two Strings or two Names, because only those
			// two descriptors were looked up; there is no mixed overload.
			rename_mid17.CallVoid(this, arg0, arg1);
		}
		public void rename(Name arg0, Name arg1)
		{
			rename_mid18.CallVoid(this, arg0, arg1);
		}

		private static readonly Caffeine.Jni.JMethod unbind_mid19;
		private static readonly Caffeine.Jni.JMethod unbind_mid20;
		public void unbind(Name arg0)
		{
			// unbind_mid19 takes a Name and unbind_mid20 takes a String, each forwarding its
			// single argument.
			unbind_mid19.CallVoid(this, arg0);
		}
		public void unbind(java.lang.String arg0)
		{
			unbind_mid20.CallVoid(this, arg0);
		}

		private static readonly Caffeine.Jni.JMethod addToEnvironment_mid21;
		public java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1)
		{
			// The Java method's Object result is wrapped as a plain java.lang.Object, in the same
			// way as in lookup.
			return new java.lang.Object(addToEnvironment_mid21.CallObject(this, arg0, arg1));
		}

		private static readonly Caffeine.Jni.JMethod composeName_mid22;
		private static readonly Caffeine.Jni.JMethod composeName_mid23;
		public Name composeName(Name arg0, Name arg1)
		{
			// The returned reference is wrapped in NameJNIImpl, so the composed name can be passed
			// back into the Name-taking overloads of this class.
			return (Name) new NameJNIImpl(composeName_mid22.CallObject(this, arg0, arg1));
		}
		public java.lang.String composeName(java.lang.String arg0, java.lang.String arg1)
		{
			// The Java String result is wrapped in the C# java.lang.String type, matching the
			// Ljava/lang/String; return in mid23's descriptor.
			return new java.lang.String(composeName_mid23.CallObject(this, arg0, arg1));
		}

		private static readonly Caffeine.Jni.JMethod createSubcontext_mid24;
		private static readonly Caffeine.Jni.JMethod createSubcontext_mid25;
		public Context createSubcontext(Name arg0)
		{
			// Returns a ContextJNIImpl and not a directory wrapper, because this descriptor
			// returns Ljavax/naming/Context;; the Attributes overloads further down return a
			// DirContext wrapper instead.
			return (Context) new ContextJNIImpl(createSubcontext_mid24.CallObject(this, arg0));
		}
		public Context createSubcontext(java.lang.String arg0)
		{
			return (Context) new ContextJNIImpl(createSubcontext_mid25.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod destroySubcontext_mid26;
		private static readonly Caffeine.Jni.JMethod destroySubcontext_mid27;
		public void destroySubcontext(java.lang.String arg0)
		{
			// destroySubcontext_mid26 is the String form and destroySubcontext_mid27 the Name
			// form; neither returns a value.
			destroySubcontext_mid26.CallVoid(this, arg0);
		}
		public void destroySubcontext(Name arg0)
		{
			destroySubcontext_mid27.CallVoid(this, arg0);
		}

		private static readonly Caffeine.Jni.JMethod getEnvironment_mid28;
		public java.util.Hashtable getEnvironment()
		{
			// The returned environment reference is wrapped in the C# Hashtable type through its
			// JObject constructor.
			return new java.util.Hashtable(getEnvironment_mid28.CallObject(this));
		}

		private static readonly Caffeine.Jni.JMethod getNameInNamespace_mid29;
		public java.lang.String getNameInNamespace()
		{
			// No arguments; the Java String result is wrapped in the C# java.lang.String type.
			return new java.lang.String(getNameInNamespace_mid29.CallObject(this));
		}

		private static readonly Caffeine.Jni.JMethod getNameParser_mid30;
		private static readonly Caffeine.Jni.JMethod getNameParser_mid31;
		public NameParser getNameParser(java.lang.String arg0)
		{
			// The returned parser reference is wrapped in NameParserJNIImpl; the String and Name
			// overloads differ only in their cached handle.
			return (NameParser) new NameParserJNIImpl(getNameParser_mid30.CallObject(this, arg0));
		}
		public NameParser getNameParser(Name arg0)
		{
			return (NameParser) new NameParserJNIImpl(getNameParser_mid31.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod listBindings_mid32;
		private static readonly Caffeine.Jni.JMethod listBindings_mid33;
		public NamingEnumeration listBindings(Name arg0)
		{
			// Wrapped in the same way as list, through NamingEnumerationJNIImpl, but through the
			// listBindings handles.
			return (NamingEnumeration) new NamingEnumerationJNIImpl(listBindings_mid32.CallObject(this, arg0));
		}
		public NamingEnumeration listBindings(java.lang.String arg0)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(listBindings_mid33.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod lookupLink_mid34;
		private static readonly Caffeine.Jni.JMethod lookupLink_mid35;
		public java.lang.Object lookupLink(java.lang.String arg0)
		{
			// Like lookup, the result comes back as a plain java.lang.Object and must be wrapped
			// again to reach a narrower type.
			return new java.lang.Object(lookupLink_mid34.CallObject(this, arg0));
		}
		public java.lang.Object lookupLink(Name arg0)
		{
			return new java.lang.Object(lookupLink_mid35.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod removeFromEnvironment_mid36;
		public java.lang.Object removeFromEnvironment(java.lang.String arg0)
		{
			// The Java Object result is wrapped as a plain java.lang.Object.
			return new java.lang.Object(removeFromEnvironment_mid36.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod rebind_mid37;
		private static readonly Caffeine.Jni.JMethod rebind_mid38;
		public void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
		{
			// The Attributes argument is forwarded as the third parameter, matching mid37's
			// String, Object, Attributes descriptor.
			rebind_mid37.CallVoid(this, arg0, arg1, arg2);
		}
		public void rebind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
		{
			rebind_mid38.CallVoid(this, arg0, arg1, arg2);
		}

		private static readonly Caffeine.Jni.JMethod bind_mid39;
		private static readonly Caffeine.Jni.JMethod bind_mid40;
		public void bind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
		{
			// bind_mid39 is the Name form and bind_mid40 the String form, the reverse of the field
			// order used for the two-argument bind above.
			bind_mid39.CallVoid(this, arg0, arg1, arg2);
		}
		public void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2)
		{
			bind_mid40.CallVoid(this, arg0, arg1, arg2);
		}

		private static readonly Caffeine.Jni.JMethod search_mid41;
		private static readonly Caffeine.Jni.JMethod search_mid42;
		private static readonly Caffeine.Jni.JMethod search_mid43;
		private static readonly Caffeine.Jni.JMethod search_mid44;
		private static readonly Caffeine.Jni.JMethod search_mid45;
		private static readonly Caffeine.Jni.JMethod search_mid46;
		private static readonly Caffeine.Jni.JMethod search_mid47;
		private static readonly Caffeine.Jni.JMethod search_mid48;
		public NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
		{
			// All eight search overloads wrap their result the same way; only the handle and the
			// number of forwarded arguments differ.
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid41.CallObject(this, arg0, arg1, arg2));
		}
		public NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid42.CallObject(this, arg0, arg1, arg2));
		}
		public NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
		{
			// The Object[] filter arguments and the SearchControls are forwarded unchanged after
			// the name and the filter string.
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid43.CallObject(this, arg0, arg1, arg2, arg3));
		}
		public NamingEnumeration search(Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid44.CallObject(this, arg0, arg1, arg2, arg3));
		}
		public NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid45.CallObject(this, arg0, arg1, arg2));
		}
		public NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid46.CallObject(this, arg0, arg1));
		}
		public NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid47.CallObject(this, arg0, arg1));
		}
		public NamingEnumeration search(Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2)
		{
			return (NamingEnumeration) new NamingEnumerationJNIImpl(search_mid48.CallObject(this, arg0, arg1, arg2));
		}

		private static readonly Caffeine.Jni.JMethod getAttributes_mid49;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid50;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid51;
		private static readonly Caffeine.Jni.JMethod getAttributes_mid52;
		public javax.naming.directory.Attributes getAttributes(Name arg0)
		{
			// The result is wrapped in AttributesJNIImpl from the directory namespace, matching
			// the Ljavax/naming/directory/Attributes; return type.
			return (javax.naming.directory.Attributes) new javax.naming.directory.AttributesJNIImpl(getAttributes_mid49.CallObject(this, arg0));
		}
		public javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1)
		{
			// The String[] overloads also forward an array of attribute names; the single-argument
			// overloads forward only the name.
			return (javax.naming.directory.Attributes) new javax.naming.directory.AttributesJNIImpl(getAttributes_mid50.CallObject(this, arg0, arg1));
		}
		public javax.naming.directory.Attributes getAttributes(Name arg0, java.lang.String[] arg1)
		{
			return (javax.naming.directory.Attributes) new javax.naming.directory.AttributesJNIImpl(getAttributes_mid51.CallObject(this, arg0, arg1));
		}
		public javax.naming.directory.Attributes getAttributes(java.lang.String arg0)
		{
			return (javax.naming.directory.Attributes) new javax.naming.directory.AttributesJNIImpl(getAttributes_mid52.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod createSubcontext_mid53;
		private static readonly Caffeine.Jni.JMethod createSubcontext_mid54;
		public javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1)
		{
			// Returns a DirContextJNIImpl because this descriptor returns
			// Ljavax/naming/directory/DirContext;, unlike the one-argument createSubcontext, which
			// returns a Context wrapper.
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(createSubcontext_mid53.CallObject(this, arg0, arg1));
		}
		public javax.naming.directory.DirContext createSubcontext(Name arg0, javax.naming.directory.Attributes arg1)
		{
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(createSubcontext_mid54.CallObject(this, arg0, arg1));
		}

		private static readonly Caffeine.Jni.JMethod getSchema_mid55;
		private static readonly Caffeine.Jni.JMethod getSchema_mid56;
		public javax.naming.directory.DirContext getSchema(Name arg0)
		{
			// The schema comes back as a DirContext reference and is wrapped in DirContextJNIImpl.
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(getSchema_mid55.CallObject(this, arg0));
		}
		public javax.naming.directory.DirContext getSchema(java.lang.String arg0)
		{
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(getSchema_mid56.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod getSchemaClassDefinition_mid57;
		private static readonly Caffeine.Jni.JMethod getSchemaClassDefinition_mid58;
		public javax.naming.directory.DirContext getSchemaClassDefinition(Name arg0)
		{
			// Wrapped in DirContextJNIImpl like getSchema, through its own pair of handles for the
			// Name and String forms.
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid57.CallObject(this, arg0));
		}
		public javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0)
		{
			return (javax.naming.directory.DirContext) new javax.naming.directory.DirContextJNIImpl(getSchemaClassDefinition_mid58.CallObject(this, arg0));
		}

		private static readonly Caffeine.Jni.JMethod modifyAttributes_mid59;
		private static readonly Caffeine.Jni.JMethod modifyAttributes_mid60;
		private static readonly Caffeine.Jni.JMethod modifyAttributes_mid61;
		private static readonly Caffeine.Jni.JMethod modifyAttributes_mid62;
		public void modifyAttributes(Name arg0, javax.naming.directory.ModificationItem[] arg1)
		{
			// The ModificationItem array is forwarded as one argument after the name.
			modifyAttributes_mid59.CallVoid(this, arg0, arg1);
		}
		public void modifyAttributes(Name arg0, int arg1, javax.naming.directory.Attributes arg2)
		{
			// arg1 is forwarded unchanged as the descriptor's I, between the Name and the
			// Attributes.
			modifyAttributes_mid60.CallVoid(this, arg0, arg1, arg2);
		}
		public void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2)
		{
			// Same as the Name form above with a String first argument, which matches mid61.
			modifyAttributes_mid61.CallVoid(this, arg0, arg1, arg2);
		}
		public void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1)
		{
			modifyAttributes_mid62.CallVoid(this, arg0, arg1);
		}
	}
}
