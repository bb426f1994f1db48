/*
 * Declares the C# view of a Java queue on top of Collection, so wrapped Java queue objects can be
 * used through one type.
 */
using Caffeine.Jni;
using java.lang;

namespace java.util {
  /// <summary>
  /// Java interface java.util.Queue; QueueJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Queue : global::java.util.Collection {
    bool add(Object arg0);
    Object remove();
    Object poll();
    Object peek();
    Object element();
    bool offer(Object arg0);
    /// <summary>
    /// Differs from the parameterless remove by its argument and its bool result.
    /// </summary>
    bool remove(Object arg0);
    bool equals(Object arg0);
    int hashCode();
    void clear();
    bool contains(Object arg0);
    bool isEmpty();
    int size();
    Object[] toArray();
    Object[] toArray(Object[] arg0);
    bool addAll(Collection arg0);
    Iterator iterator();
    bool containsAll(Collection arg0);
    bool removeAll(Collection arg0);
    bool retainAll(Collection arg0);
  }
}
