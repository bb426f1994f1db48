namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.InvocationHandler; InvocationHandlerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface InvocationHandler {
    java.lang.Object invoke(java.lang.Object arg0, java.lang.reflect.Method arg1, java.lang.Object[] arg2);
  }
}
