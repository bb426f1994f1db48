using System;

namespace java.sql {
  using Object = java.lang.Object;
  using Class = java.lang.Class;
  /// <summary>
  /// Java interface java.sql.Wrapper; WrapperJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Wrapper {
    Object unwrap(Class arg0);
    bool isWrapperFor(Class arg0);
  }
}
