/*
 * Holds the values of one directory attribute under a single ID. Values can be reached by value
 * or, through the int overloads, by position, which is meaningful when isOrdered returns true.
 */
namespace javax.naming.directory {
  using global::System;
  /// <summary>
  /// Java interface javax.naming.directory.Attribute; AttributeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attribute : global::java.lang.Cloneable, global::java.io.Serializable {
    bool add(global::java.lang.Object arg0);
    void add(int arg0, global::java.lang.Object arg1);
    bool remove(global::java.lang.Object arg0);
    global::java.lang.Object remove(int arg0);
    global::java.lang.Object get(int arg0);
    /// <summary>
    /// Without an index, get returns one of the values, and that is the first one when the
    /// attribute is ordered.
    /// </summary>
    global::java.lang.Object get();
    global::java.lang.Object clone();
    void clear();
    bool contains(global::java.lang.Object arg0);
    int size();
    global::java.lang.Object set( int arg0, global::java.lang.Object arg1);
    global::java.lang.String getID();
    global::javax.naming.NamingEnumeration getAll();
    global::javax.naming.directory.DirContext getAttributeDefinition();
    global::javax.naming.directory.DirContext getAttributeSyntaxDefinition();
    bool isOrdered();
  }
}
