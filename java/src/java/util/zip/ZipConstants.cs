using System;

namespace java.util.zip {
  /// <summary>
  /// Java interface java.util.zip.ZipConstants; ZipConstantsJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ZipConstants {
  }
}
