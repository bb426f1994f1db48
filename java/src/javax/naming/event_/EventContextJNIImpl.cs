/*
 * Wraps a Java object that implements javax/naming/event/EventContext, so .NET code can register
 * naming listeners on it and also use the ordinary Context operations. The static constructor sets
 * three scope constants and resolves one method handle for each overload, once. Every instance
 * method passes its arguments through the matching handle to the wrapped Java object. Calls that
 * return a reference build a new .NET wrapper each time.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming.event_ {
	/// <summary>
	/// Sealed, and its only constructor takes a JObject, so it wraps a reference obtained from Java
	/// and cannot create an event context from .NET.
	/// </summary>
	public sealed class EventContextJNIImpl : java.lang.Object, EventContext, javax.naming.Context {
		static EventContextJNIImpl(){
			// These are fixed here as 0, 1 and 2, the values the javax.naming.event.EventContext
			// interface defines for its scope constants. They are not read from Java, so they are
			// meant for the int scope argument of addNamingListener.
			OBJECT_SCOPE = 0;
			ONELEVEL_SCOPE = 1;
			SUBTREE_SCOPE = 2;
			// The class looked up is the interface itself. Under JNI, method handles taken from an
			// interface can be called on any object that implements it, so one set of handles
			// serves whatever provider object is wrapped.
			clazz = JClass.ForName("javax/naming/event/EventContext");
			// Each Name/String overload pair gets its own handle, told apart only by its JNI
			// descriptor. Pairing a wrapper method with the wrong handle would hand its arguments
			// to a method that expects other types.
			addNamingListener_mid0 = clazz.GetMethod("addNamingListener", "(Ljavax/naming/Name;ILjavax/naming/event/NamingListener;)V");
			addNamingListener_mid1 = clazz.GetMethod("addNamingListener", "(Ljava/lang/String;ILjavax/naming/event/NamingListener;)V");
			removeNamingListener_mid2 = clazz.GetMethod("removeNamingListener", "(Ljavax/naming/event/NamingListener;)V");
			targetMustExist_mid3 = clazz.GetMethod("targetMustExist", "()Z");
			list_mid4 = clazz.GetMethod("list", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			list_mid5 = clazz.GetMethod("list", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
			close_mid6 = clazz.GetMethod("close", "()V");
			rebind_mid7 = clazz.GetMethod("rebind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
			rebind_mid8 = clazz.GetMethod("rebind", "(Ljava/lang/String;Ljava/lang/Object;)V");
			lookup_mid9 = clazz.GetMethod("lookup", "(Ljavax/naming/Name;)Ljava/lang/Object;");
			lookup_mid10 = clazz.GetMethod("lookup", "(Ljava/lang/String;)Ljava/lang/Object;");
			bind_mid11 = clazz.GetMethod("bind", "(Ljava/lang/String;Ljava/lang/Object;)V");
			bind_mid12 = clazz.GetMethod("bind", "(Ljavax/naming/Name;Ljava/lang/Object;)V");
			rename_mid13 = clazz.GetMethod("rename", "(Ljava/lang/String;Ljava/lang/String;)V");
			rename_mid14 = clazz.GetMethod("rename", "(Ljavax/naming/Name;Ljavax/naming/Name;)V");
			unbind_mid15 = clazz.GetMethod("unbind", "(Ljavax/naming/Name;)V");
			unbind_mid16 = clazz.GetMethod("unbind", "(Ljava/lang/String;)V");
			addToEnvironment_mid17 = clazz.GetMethod("addToEnvironment", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
			composeName_mid18 = clazz.GetMethod("composeName", "(Ljavax/naming/Name;Ljavax/naming/Name;)Ljavax/naming/Name;");
			composeName_mid19 = clazz.GetMethod("composeName", "(Ljava/lang/String;Ljava/lang/String;)Ljava/lang/String;");
			createSubcontext_mid20 = clazz.GetMethod("createSubcontext", "(Ljavax/naming/Name;)Ljavax/naming/Context;");
			createSubcontext_mid21 = clazz.GetMethod("createSubcontext", "(Ljava/lang/String;)Ljavax/naming/Context;");
			destroySubcontext_mid22 = clazz.GetMethod("destroySubcontext", "(Ljava/lang/String;)V");
			destroySubcontext_mid23 = clazz.GetMethod("destroySubcontext", "(Ljavax/naming/Name;)V");
			getEnvironment_mid24 = clazz.GetMethod("getEnvironment", "()Ljava/util/Hashtable;");
			getNameInNamespace_mid25 = clazz.GetMethod("getNameInNamespace", "()Ljava/lang/String;");
			getNameParser_mid26 = clazz.GetMethod("getNameParser", "(Ljava/lang/String;)Ljavax/naming/NameParser;");
			getNameParser_mid27 = clazz.GetMethod("getNameParser", "(Ljavax/naming/Name;)Ljavax/naming/NameParser;");
			listBindings_mid28 = clazz.GetMethod("listBindings", "(Ljavax/naming/Name;)Ljavax/naming/NamingEnumeration;");
			listBindings_mid29 = clazz.GetMethod("listBindings", "(Ljava/lang/String;)Ljavax/naming/NamingEnumeration;");
			lookupLink_mid30 = clazz.GetMethod("lookupLink", "(Ljava/lang/String;)Ljava/lang/Object;");
			lookupLink_mid31 = clazz.GetMethod("lookupLink", "(Ljavax/naming/Name;)Ljava/lang/Object;");
			removeFromEnvironment_mid32 = clazz.GetMethod("removeFromEnvironment", "(Ljava/lang/String;)Ljava/lang/Object;");
		}

		private readonly static JClass clazz;
		public readonly static int OBJECT_SCOPE;
		public readonly static int ONELEVEL_SCOPE;
		public readonly static int SUBTREE_SCOPE;
		private readonly static JMethod addNamingListener_mid0;
		private readonly static JMethod addNamingListener_mid1;
		private readonly static JMethod removeNamingListener_mid2;
		private readonly static JMethod targetMustExist_mid3;
		private readonly static JMethod list_mid4;
		private readonly static JMethod list_mid5;
		private readonly static JMethod close_mid6;
		private readonly static JMethod rebind_mid7;
		private readonly static JMethod rebind_mid8;
		private readonly static JMethod lookup_mid9;
		private readonly static JMethod lookup_mid10;
		private readonly static JMethod bind_mid11;
		private readonly static JMethod bind_mid12;
		private readonly static JMethod rename_mid13;
		private readonly static JMethod rename_mid14;
		private readonly static JMethod unbind_mid15;
		private readonly static JMethod unbind_mid16;
		private readonly static JMethod addToEnvironment_mid17;
		private readonly static JMethod composeName_mid18;
		private readonly static JMethod composeName_mid19;
		private readonly static JMethod createSubcontext_mid20;
		private readonly static JMethod createSubcontext_mid21;
		private readonly static JMethod destroySubcontext_mid22;
		private readonly static JMethod destroySubcontext_mid23;
		private readonly static JMethod getEnvironment_mid24;
		private readonly static JMethod getNameInNamespace_mid25;
		private readonly static JMethod getNameParser_mid26;
		private readonly static JMethod getNameParser_mid27;
		private readonly static JMethod listBindings_mid28;
		private readonly static JMethod listBindings_mid29;
		private readonly static JMethod lookupLink_mid30;
		private readonly static JMethod lookupLink_mid31;
		private readonly static JMethod removeFromEnvironment_mid32;

		/// <summary>
		/// Adopts an existing Java reference. No Java constructor is called, since the class looked
		/// up is an interface.
		/// </summary>
		public EventContextJNIImpl(JObject other) : base(other) {}

		public static JClass JClass {
			get { return clazz;}
		}
		// Registers listeners for receiving events fired when the state of the naming system changes
		public void addNamingListener(javax.naming.Name arg0, int arg1, NamingListener arg2){
			// arg1 is the scope, one of OBJECT_SCOPE, ONELEVEL_SCOPE or SUBTREE_SCOPE. The target,
			// scope and listener reach Java unchanged.
			addNamingListener_mid0.CallVoid(this, arg0, arg1, arg2);
		}
		/// <summary>
		/// Same as the Name overload, except the target is given as a string and goes through the
		/// String-descriptor handle.
		/// </summary>
		public void addNamingListener(java.lang.String arg0, int arg1, NamingListener arg2){
			addNamingListener_mid1.CallVoid(this, arg0, arg1, arg2);
		}
		/// <summary>
		/// Nothing about listeners is stored on the .NET side, so all registration bookkeeping
		/// lives in the Java object.
		/// </summary>
		public void removeNamingListener(NamingListener arg0){
			removeNamingListener_mid2.CallVoid(this, arg0);
		}
		public bool targetMustExist(){
			bool rc = targetMustExist_mid3.CallBoolean(this);
			return rc;
		}
		public javax.naming.NamingEnumeration list(java.lang.String arg0){
			// Wraps the result in NamingEnumerationJNIImpl so the caller can step through the Java
			// enumeration.
			javax.naming.NamingEnumerationJNIImpl rc = new javax.naming.NamingEnumerationJNIImpl(list_mid4.CallObject(this, arg0));
			return rc;
		}
		public javax.naming.NamingEnumeration list(javax.naming.Name arg0){
			javax.naming.NamingEnumerationJNIImpl rc = new javax.naming.NamingEnumerationJNIImpl(list_mid5.CallObject(this, arg0));
			return rc;
		}
		public void close(){
			// The wrapper has no fields of its own to release; closing happens entirely on the
			// Java context.
			close_mid6.CallVoid(this);
		}
		public void rebind(javax.naming.Name arg0, java.lang.Object arg1){
			// Unlike bind, rebind replaces any binding that already exists for the name. The value
			// object is passed to Java as given.
			rebind_mid7.CallVoid(this, arg0, arg1);
		}
		public void rebind(java.lang.String arg0, java.lang.Object arg1){
			rebind_mid8.CallVoid(this, arg0, arg1);
		}
		public java.lang.Object lookup(javax.naming.Name arg0){
			// The result is wrapped only as a plain java.lang.Object. A caller has to rewrap it in
			// a more specific wrapper to reach members of its actual Java type.
			java.lang.Object rc = new java.lang.Object(lookup_mid9.CallObject(this, arg0));
			return rc;
		}
		public java.lang.Object lookup(java.lang.String arg0){
			java.lang.Object rc = new java.lang.Object(lookup_mid10.CallObject(this, arg0));
			return rc;
		}
		public void bind(java.lang.String arg0, java.lang.Object arg1){
			// The String and Name overloads of bind differ only in the handle they use.
			bind_mid11.CallVoid(this, arg0, arg1);
		}
		public void bind(javax.naming.Name arg0, java.lang.Object arg1){
			bind_mid12.CallVoid(this, arg0, arg1);
		}
		public void rename(java.lang.String arg0, java.lang.String arg1){
			// The old name comes first and the new name second, in both overloads, matching the
			// Java descriptors.
			rename_mid13.CallVoid(this, arg0, arg1);
		}
		public void rename(javax.naming.Name arg0, javax.naming.Name arg1){
			rename_mid14.CallVoid(this, arg0, arg1);
		}
		public void unbind(javax.naming.Name arg0){
			unbind_mid15.CallVoid(this, arg0);
		}
		public void unbind(java.lang.String arg0){
			unbind_mid16.CallVoid(this, arg0);
		}
		public java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1){
			// Returns the property's previous value wrapped as java.lang.Object. The change itself
			// happens in the Java context's environment.
			java.lang.Object rc = new java.lang.Object(addToEnvironment_mid17.CallObject(this, arg0, arg1));
			return rc;
		}
		public javax.naming.Name composeName(javax.naming.Name arg0, javax.naming.Name arg1){
			// Arguments are the name relative to this context, then this context's prefix. The
			// combined result comes back as a new NameJNIImpl.
			javax.naming.NameJNIImpl rc = new javax.naming.NameJNIImpl(composeName_mid18.CallObject(this, arg0, arg1));
			return rc;
		}
		public java.lang.String composeName(java.lang.String arg0, java.lang.String arg1){
			java.lang.String rc = new java.lang.String(composeName_mid19.CallObject(this, arg0, arg1));
			return rc;
		}
		public javax.naming.Context createSubcontext(javax.naming.Name arg0){
			// The new subcontext is wrapped as ContextJNIImpl rather than as this class.
			javax.naming.ContextJNIImpl rc = new javax.naming.ContextJNIImpl(createSubcontext_mid20.CallObject(this, arg0));
			return rc;
		}
		public javax.naming.Context createSubcontext(java.lang.String arg0){
			javax.naming.ContextJNIImpl rc = new javax.naming.ContextJNIImpl(createSubcontext_mid21.CallObject(this, arg0));
			return rc;
		}
		public void destroySubcontext(java.lang.String arg0){
			// In this pair the String overload comes first, the reverse of the order used for
			// createSubcontext. Keep each handle matched to its own descriptor when editing.
			destroySubcontext_mid22.CallVoid(this, arg0);
		}
		public void destroySubcontext(javax.naming.Name arg0){
			destroySubcontext_mid23.CallVoid(this, arg0);
		}
		public java.util.Hashtable getEnvironment(){
			// Builds a new java.util.Hashtable wrapper around the returned Java reference on every
			// call.
			java.util.Hashtable rc = new java.util.Hashtable(getEnvironment_mid24.CallObject(this));
			return rc;
		}
		public java.lang.String getNameInNamespace(){
			java.lang.String rc = new java.lang.String(getNameInNamespace_mid25.CallObject(this));
			return rc;
		}
		public javax.naming.NameParser getNameParser(java.lang.String arg0){
			// The argument names the context whose parser is wanted. The parser is wrapped in
			// NameParserJNIImpl.
			javax.naming.NameParserJNIImpl rc = new javax.naming.NameParserJNIImpl(getNameParser_mid26.CallObject(this, arg0));
			return rc;
		}
		public javax.naming.NameParser getNameParser(javax.naming.Name arg0){
			javax.naming.NameParserJNIImpl rc = new javax.naming.NameParserJNIImpl(getNameParser_mid27.CallObject(this, arg0));
			return rc;
		}
		public javax.naming.NamingEnumeration listBindings(javax.naming.Name arg0){
			// Like list, but the Java enumeration yields bindings together with their objects
			// instead of only names and class names.
			javax.naming.NamingEnumerationJNIImpl rc = new javax.naming.NamingEnumerationJNIImpl(listBindings_mid28.CallObject(this, arg0));
			return rc;
		}
		public javax.naming.NamingEnumeration listBindings(java.lang.String arg0){
			javax.naming.NamingEnumerationJNIImpl rc = new javax.naming.NamingEnumerationJNIImpl(listBindings_mid29.CallObject(this, arg0));
			return rc;
		}
		public java.lang.Object lookupLink(java.lang.String arg0){
			// Like lookup, except that a link at the end of the name is returned itself rather
			// than followed.
			java.lang.Object rc = new java.lang.Object(lookupLink_mid30.CallObject(this, arg0));
			return rc;
		}
		public java.lang.Object lookupLink(javax.naming.Name arg0){
			java.lang.Object rc = new java.lang.Object(lookupLink_mid31.CallObject(this, arg0));
			return rc;
		}
		public java.lang.Object removeFromEnvironment(java.lang.String arg0){
			// Returns the removed property's previous value wrapped as java.lang.Object.
			java.lang.Object rc = new java.lang.Object(removeFromEnvironment_mid32.CallObject(this, arg0));
			return rc;
		}
	}
}
