/*
 * Declares naming operations: look up, bind, rebind, unbind, rename and list names, manage
 * subcontexts, and read or change the environment. Nearly every operation comes as a pair of
 * overloads that do the same thing, one taking a parsed Name and one taking a java.lang.String.
 */
namespace javax.naming {
  using System;
  /// <summary>
  /// Java interface javax.naming.Context; ContextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Context {
    NamingEnumeration list(java.lang.String arg0);
    NamingEnumeration list(Name arg0);
    void close();
    /// <summary>
    /// bind fails if the name is already bound, while rebind replaces any existing binding.
    /// </summary>
    void rebind(Name arg0, java.lang.Object arg1);
    void rebind(java.lang.String arg0, java.lang.Object arg1);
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
    /// The Name overload returns a Name and the String overload returns a String, so the result
    /// keeps the form of the arguments.
    /// </summary>
    Name composeName(Name arg0, Name arg1);
    java.lang.String composeName(java.lang.String arg0, java.lang.String arg1);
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
  }
}
