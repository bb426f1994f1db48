/*
 * Collects a set of Attribute objects keyed by ID. get, put and remove work by ID, and
 * isCaseIgnored reports whether those IDs match regardless of case.
 */
using Caffeine.Jni;

namespace javax.naming.directory {
  /// <summary>
  /// Java interface javax.naming.directory.Attributes; AttributesJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Attributes : global::java.lang.Cloneable, global::java.io.Serializable {
    global::javax.naming.directory.Attribute remove(global::java.lang.String arg0);
    global::javax.naming.directory.Attribute get(global::java.lang.String arg0);
    /// <summary>
    /// put returns the attribute previously stored under the same ID, or null if there was none.
    /// </summary>
    global::javax.naming.directory.Attribute put(global::java.lang.String arg0, global::java.lang.Object arg1);
    global::javax.naming.directory.Attribute put(global::javax.naming.directory.Attribute arg0);
    global::java.lang.Object clone();
    int size();
    global::javax.naming.NamingEnumeration getAll();
    global::javax.naming.NamingEnumeration getIDs();
    bool isCaseIgnored();
  }
}
