namespace java.lang {
  using global::System;
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.lang.Runnable; RunnableJNIImpl wraps objects that implement it.
  /// </summary>
  public interface Runnable {
    void run();
  }
}
