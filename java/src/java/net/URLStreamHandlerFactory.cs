namespace java.net {
  /// <summary>
  /// Java interface java.net.URLStreamHandlerFactory; URLStreamHandlerFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface URLStreamHandlerFactory {
    URLStreamHandler createURLStreamHandler(java.lang.String arg0);
  }
}
