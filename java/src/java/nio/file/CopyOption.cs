using System;

namespace java.nio.file {
  /// <summary>
  /// Java interface java.nio.file.CopyOption; CopyOptionJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CopyOption {
  }
}
