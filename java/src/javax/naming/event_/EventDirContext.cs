/*
 * Declares the C# view of the Java EventDirContext interface, which joins EventContext and
 * DirContext so that one type can register naming listeners and run directory operations.
 * EventDirContextJNIImpl implements each member by forwarding the call to the Java object. If a
 * member here changes, the matching Java method handle there must change too, or that class's type
 * initializer fails. Most operations come in pairs that differ only in whether the target is a
 * String or a Name, and each member of a pair reaches a separate Java overload.
 */
using System;

namespace javax.naming.event_ {
  /// <summary>
  /// Java interface javax.naming.event.EventDirContext; EventDirContextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EventDirContext : global::javax.naming.event_.EventContext, global::javax.naming.directory.DirContext {
    /// <summary>
    /// The Object array is forwarded to Java as one array argument, with no change and no check on
    /// the C# side.
    /// </summary>
    void addNamingListener(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3, NamingListener arg4);
    void addNamingListener(Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3, NamingListener arg4);
    void addNamingListener(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2, NamingListener arg3);
    void addNamingListener(Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2, NamingListener arg3);
    /// <summary>
    /// The int scope here and in the String overload below is handed to Java unchanged, and nothing
    /// on the C# side checks its range.
    /// </summary>
    void addNamingListener(Name arg0, int arg1, NamingListener arg2);
    void addNamingListener(java.lang.String arg0, int arg1, NamingListener arg2);
    void removeNamingListener(NamingListener arg0);
    bool targetMustExist();
    /// <summary>
    /// Each call returns a new C# wrapper around the Java enumeration, so two calls never give back
    /// the same wrapper object.
    /// </summary>
    NamingEnumeration list(java.lang.String arg0);
    NamingEnumeration list(Name arg0);
    /// <summary>
    /// Closing does not mark the wrapper as closed. Later calls still forward, and the closed Java
    /// context decides what they do.
    /// </summary>
    void close();
    void rebind(Name arg0, java.lang.Object arg1);
    void rebind(java.lang.String arg0, java.lang.Object arg1);
    /// <summary>
    /// The result is typed only as java.lang.Object. To use it as a more specific type, wrap the
    /// same reference again. lookupLink, addToEnvironment and removeFromEnvironment work the same
    /// way.
    /// </summary>
    java.lang.Object lookup(Name arg0);
    java.lang.Object lookup(java.lang.String arg0);
    void bind(java.lang.String arg0, java.lang.Object arg1);
    void bind(Name arg0, java.lang.Object arg1);
    void rename(java.lang.String arg0, java.lang.String arg1);
    void rename(Name arg0, Name arg1);
    void unbind(Name arg0);
    void unbind(java.lang.String arg0);
    java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1);
    /// <summary>
    /// The return type follows the argument type: Name inputs return a Name wrapper, and String
    /// inputs return a java.lang.String.
    /// </summary>
    Name composeName(Name arg0, Name arg1);
    java.lang.String composeName(java.lang.String arg0, java.lang.String arg1);
    /// <summary>
    /// Without Attributes the new subcontext comes back only as a Context, while the overloads that
    /// take Attributes return a DirContext.
    /// </summary>
    Context createSubcontext(Name arg0);
    Context createSubcontext(java.lang.String arg0);
    void destroySubcontext(java.lang.String arg0);
    void destroySubcontext(Name arg0);
    java.util.Hashtable getEnvironment();
    java.lang.String getNameInNamespace();
    NameParser getNameParser(java.lang.String arg0);
    NameParser getNameParser(Name arg0);
    NamingEnumeration listBindings(Name arg0);
    NamingEnumeration listBindings(java.lang.String arg0);
    java.lang.Object lookupLink(java.lang.String arg0);
    java.lang.Object lookupLink(Name arg0);
    java.lang.Object removeFromEnvironment(java.lang.String arg0);
    void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void rebind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void bind(Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    /// <summary>
    /// The String array picks which attributes each result carries, and the Java implementation
    /// decides what null or an empty array means.
    /// </summary>
    NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2);
    NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2);
    /// <summary>
    /// The filter expression refers to entries of the Object array by their position.
    /// </summary>
    NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3);
    NamingEnumeration search(Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3);
    NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2);
    NamingEnumeration search(Name arg0, javax.naming.directory.Attributes arg1);
    NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1);
    NamingEnumeration search(Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2);
    javax.naming.directory.Attributes getAttributes(Name arg0);
    javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1);
    javax.naming.directory.Attributes getAttributes(Name arg0, java.lang.String[] arg1);
    javax.naming.directory.Attributes getAttributes(java.lang.String arg0);
    javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1);
    javax.naming.directory.DirContext createSubcontext(Name arg0, javax.naming.directory.Attributes arg1);
    javax.naming.directory.DirContext getSchema(Name arg0);
    javax.naming.directory.DirContext getSchema(java.lang.String arg0);
    javax.naming.directory.DirContext getSchemaClassDefinition(Name arg0);
    javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0);
    void modifyAttributes(Name arg0, javax.naming.directory.ModificationItem[] arg1);
    /// <summary>
    /// The int is an operation code passed to Java without a check, and the String overload below
    /// does the same.
    /// </summary>
    void modifyAttributes(Name arg0, int arg1, javax.naming.directory.Attributes arg2);
    void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2);
    void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1);
  }
}
