/*
 * Extends Context with directory operations: binding objects together with attributes, reading and
 * modifying attributes, searching, and reaching schema definitions. It redeclares every Context
 * member with an identical signature, so an implementing class supplies each one once and
 * satisfies both interfaces. As in Context, most operations come in Name and String overload
 * pairs.
 */
namespace javax.naming.directory {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.naming.directory.DirContext; DirContextJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DirContext : global::javax.naming.Context {
    /// <summary>
    /// Unlike the inherited two-argument forms, these bind and rebind overloads also attach the
    /// given Attributes to the new binding.
    /// </summary>
    void rebind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void rebind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void bind(javax.naming.Name arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    void bind(java.lang.String arg0, java.lang.Object arg1, javax.naming.directory.Attributes arg2);
    /// <summary>
    /// Attribute-matching search returns entries whose attributes match arg1. The String array
    /// names which attributes each result carries, and a null array returns all of them.
    /// </summary>
    javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2);
    javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1, java.lang.String[] arg2);
    /// <summary>
    /// Filter search: arg1 is a filter expression whose placeholders are filled from the Object
    /// array, and the SearchControls set the scope and limits.
    /// </summary>
    javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3);
    javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, java.lang.Object[] arg2, javax.naming.directory.SearchControls arg3);
    javax.naming.NamingEnumeration search(java.lang.String arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2);
    /// <summary>
    /// Without a String array, every attribute of each matching entry is returned.
    /// </summary>
    javax.naming.NamingEnumeration search(javax.naming.Name arg0, javax.naming.directory.Attributes arg1);
    javax.naming.NamingEnumeration search(java.lang.String arg0, javax.naming.directory.Attributes arg1);
    javax.naming.NamingEnumeration search(javax.naming.Name arg0, java.lang.String arg1, javax.naming.directory.SearchControls arg2);
    javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0);
    /// <summary>
    /// The String array limits which attribute IDs are read, while the single-argument overloads
    /// read all attributes.
    /// </summary>
    javax.naming.directory.Attributes getAttributes(java.lang.String arg0, java.lang.String[] arg1);
    javax.naming.directory.Attributes getAttributes(javax.naming.Name arg0, java.lang.String[] arg1);
    javax.naming.directory.Attributes getAttributes(java.lang.String arg0);
    /// <summary>
    /// These overloads create the subcontext with initial attributes and return a DirContext, while
    /// the inherited forms return a plain Context.
    /// </summary>
    javax.naming.directory.DirContext createSubcontext(java.lang.String arg0, javax.naming.directory.Attributes arg1);
    javax.naming.directory.DirContext createSubcontext(javax.naming.Name arg0, javax.naming.directory.Attributes arg1);
    /// <summary>
    /// getSchema returns the schema tree for the namespace, and getSchemaClassDefinition returns
    /// the definitions of the object classes of the named entry.
    /// </summary>
    javax.naming.directory.DirContext getSchema(javax.naming.Name arg0);
    javax.naming.directory.DirContext getSchema(java.lang.String arg0);
    javax.naming.directory.DirContext getSchemaClassDefinition(javax.naming.Name arg0);
    javax.naming.directory.DirContext getSchemaClassDefinition(java.lang.String arg0);
    /// <summary>
    /// The ModificationItem array carries its own operation for each attribute, applied in array
    /// order. The int overloads instead apply one operation code to every attribute in the given
    /// set.
    /// </summary>
    void modifyAttributes(javax.naming.Name arg0, javax.naming.directory.ModificationItem[] arg1);
    void modifyAttributes(javax.naming.Name arg0, int arg1, javax.naming.directory.Attributes arg2);
    void modifyAttributes(java.lang.String arg0, int arg1, javax.naming.directory.Attributes arg2);
    void modifyAttributes(java.lang.String arg0, javax.naming.directory.ModificationItem[] arg1);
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
