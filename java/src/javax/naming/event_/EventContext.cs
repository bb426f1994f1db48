/*
 * Extends Context with registration of listeners for changes to named objects. The namespace is
 * named event_ because event is a C# keyword. It redeclares all Context members with matching
 * signatures, so one implementing method covers each pair.
 */
using System;
using java.io;
using Caffeine.Jni;

namespace javax.naming.event_ {
  /// <summary>
  /// Java interface javax.naming.event.EventContext; EventContextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface EventContext : global::javax.naming.Context {
    /// <summary>
    /// The int is the scope of the events: the named object alone, its direct children, or its
    /// whole subtree.
    /// </summary>
    void addNamingListener(javax.naming.Name arg0, int arg1, NamingListener arg2);
    void addNamingListener(java.lang.String arg0, int arg1, NamingListener arg2);
    /// <summary>
    /// Takes only the listener, so it drops every registration that listener holds on this context,
    /// whatever the name or scope.
    /// </summary>
    void removeNamingListener(NamingListener arg0);
    /// <summary>
    /// Reports whether registering a listener on a name requires that name to exist already.
    /// </summary>
    bool targetMustExist();
    javax.naming.NamingEnumeration list(java.lang.String arg0);
    javax.naming.NamingEnumeration list(javax.naming.Name arg0);
    void close();
    void rebind(javax.naming.Name arg0, java.lang.Object arg1);
    void rebind(java.lang.String arg0, java.lang.Object arg1);
    java.lang.Object lookup(javax.naming.Name arg0);
    java.lang.Object lookup(java.lang.String arg0);
    void bind(java.lang.String arg0, java.lang.Object arg1);
    void bind(javax.naming.Name arg0, java.lang.Object arg1);
    void rename(java.lang.String arg0, java.lang.String arg1);
    void rename(javax.naming.Name arg0, javax.naming.Name arg1);
    void unbind(javax.naming.Name arg0);
    void unbind(java.lang.String arg0);
    java.lang.Object addToEnvironment(java.lang.String arg0, java.lang.Object arg1);
    javax.naming.Name composeName(javax.naming.Name arg0, javax.naming.Name arg1);
    java.lang.String composeName(java.lang.String arg0, java.lang.String arg1);
    javax.naming.Context createSubcontext(javax.naming.Name arg0);
    javax.naming.Context createSubcontext(java.lang.String arg0);
    void destroySubcontext(java.lang.String arg0);
    void destroySubcontext(javax.naming.Name arg0);
    java.util.Hashtable getEnvironment();
    java.lang.String getNameInNamespace();
    javax.naming.NameParser getNameParser(java.lang.String arg0);
    javax.naming.NameParser getNameParser(javax.naming.Name arg0);
    javax.naming.NamingEnumeration listBindings(javax.naming.Name arg0);
    javax.naming.NamingEnumeration listBindings(java.lang.String arg0);
    java.lang.Object lookupLink(java.lang.String arg0);
    java.lang.Object lookupLink(javax.naming.Name arg0);
    java.lang.Object removeFromEnvironment(java.lang.String arg0);
  }
}
