using System;
using Caffeine;
using Caffeine.Jni;
using java.io;
using java.lang;

namespace java.lang {
  /// <summary>
  /// Java interface java.lang.CharSequence; CharSequenceJNIImpl wraps objects that implement it.
  /// </summary>
  public interface CharSequence {
    java.lang.String toString();
    Char charAt(int arg0);
    int length();
    java.lang.CharSequence subSequence(int arg0, int arg1);
  }
}
