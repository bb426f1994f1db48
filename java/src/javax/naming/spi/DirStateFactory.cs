/*
 * Declares the directory-aware contract for turning an object into the state to bind under a name.
 */
namespace javax.naming.spi {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface javax.naming.spi.DirStateFactory; DirStateFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface DirStateFactory : global::javax.naming.spi.StateFactory {
    /// <summary>
    /// Returns a DirStateFactory_Result rather than a bare Object, so the state and its attributes
    /// come back together.
    /// </summary>
    javax.naming.spi.DirStateFactory_Result getStateToBind(java.lang.Object arg0, javax.naming.Name arg1, javax.naming.Context arg2, java.util.Hashtable arg3, javax.naming.directory.Attributes arg4);
    /// <summary>
    /// Takes the same parameters without Attributes and repeats StateFactory's member.
    /// </summary>
    java.lang.Object getStateToBind(java.lang.Object arg0, javax.naming.Name arg1, javax.naming.Context arg2, java.util.Hashtable arg3);
  }
}
