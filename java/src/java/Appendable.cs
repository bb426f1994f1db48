using System;
using Caffeine.Jni;

namespace java.lang {
  /// <summary>
  /// Java interface java.lang.Appendable; AppendableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Appendable {
    Appendable append(CharSequence arg0);
    Appendable append(CharSequence arg0, int arg1, int arg2);
    Appendable append(char arg0);
  }
}
