/*
 * Declares the directory-aware object factory contract. Its two getObjectInstance overloads differ
 * only by a trailing Attributes argument.
 */
using Caffeine.Jni;

namespace javax.naming.spi {
  /// <summary>
  /// Java interface javax.naming.spi.DirObjectFactory; DirObjectFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DirObjectFactory : global::javax.naming.spi.ObjectFactory {
    /// <summary>
    /// This five-argument overload also receives the entry's attributes. Callers select it by
    /// passing an Attributes value.
    /// </summary>
    global::java.lang.Object getObjectInstance(global::java.lang.Object arg0, global::javax.naming.Name arg1, global::javax.naming.Context arg2, global::java.util.Hashtable arg3, global::javax.naming.directory.Attributes arg4);
    /// <summary>
    /// Repeats the ObjectFactory signature, which hides the base member in C#. One public method in
    /// an implementing class satisfies both interfaces.
    /// </summary>
    global::java.lang.Object getObjectInstance(global::java.lang.Object arg0, global::javax.naming.Name arg1, global::javax.naming.Context arg2, global::java.util.Hashtable arg3);
  }
}
