/*
 * Models an ordered sequence of name components addressed by zero-based index, with positional add
 * and remove and extraction of prefixes and suffixes.
 */
namespace javax.naming {
  /// <summary>
  /// Java interface javax.naming.Name; NameJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Name : global::java.lang.Cloneable, global::java.io.Serializable, global::java.lang.Comparable {
    Name add(java.lang.String arg0);
    Name add(int arg0, java.lang.String arg1);
    java.lang.Object remove(int arg0);
    java.lang.String get(int arg0);
    java.lang.Object clone();
    int compareTo(java.lang.Object arg0);
    bool endsWith(Name arg0);
    bool isEmpty();
    int size();
    bool startsWith(Name arg0);
    Name addAll(Name arg0);
    Name addAll(int arg0, Name arg1);
    /// <summary>
    /// For components a, b, c, getPrefix(1) returns a and getSuffix(1) returns b, c.
    /// </summary>
    Name getPrefix(int arg0);
    java.util.Enumeration getAll();
    Name getSuffix(int arg0);
  }
}
