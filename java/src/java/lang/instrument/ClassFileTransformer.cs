namespace java.lang.instrument {
  using Caffeine.Jni;
  /// <summary>
  /// Java interface java.lang.instrument.ClassFileTransformer; ClassFileTransformerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ClassFileTransformer {
    byte[] transform(ClassLoader arg0, String arg1, Class arg2, java.security.ProtectionDomain arg3, byte[] arg4);
  }
}
