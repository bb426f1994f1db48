/*
 * Declares the C# view of a Java concurrent map on top of Map, adding conditional updates whose
 * results report what the Java side did.
 */
using Caffeine.Jni;
using System;

namespace java.util.concurrent {
  /// <summary>
  /// Java interface java.util.concurrent.ConcurrentMap; ConcurrentMapJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ConcurrentMap : global::java.util.Map {
    /// <summary>
    /// In Java this removes the key only while it is mapped to the given value.
    /// </summary>
    bool remove(java.lang.Object arg0, java.lang.Object arg1);
    java.lang.Object replace(java.lang.Object arg0, java.lang.Object arg1);
    /// <summary>
    /// This three-argument overload returns bool, unlike the two-argument replace, which returns an
    /// Object.
    /// </summary>
    bool replace(java.lang.Object arg0, java.lang.Object arg1, java.lang.Object arg2);
    java.lang.Object putIfAbsent(java.lang.Object arg0, java.lang.Object arg1);
    java.lang.Object remove(java.lang.Object arg0);
    java.lang.Object get(java.lang.Object arg0);
    java.lang.Object put(java.lang.Object arg0, java.lang.Object arg1);
    bool equals(java.lang.Object arg0);
    java.util.Collection values();
    int hashCode();
    void clear();
    bool isEmpty();
    int size();
    java.util.Set entrySet();
    void putAll(java.util.Map arg0);
    java.util.Set keySet();
    bool containsKey(java.lang.Object arg0);
    bool containsValue(java.lang.Object arg0);
  }
}
