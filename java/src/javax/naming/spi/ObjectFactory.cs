namespace javax.naming.spi {
  using global::System;
  /// <summary>
  /// Java interface javax.naming.spi.ObjectFactory; ObjectFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectFactory {
    global::java.lang.Object getObjectInstance( global::java.lang.Object arg0, global::javax.naming.Name arg1, global::javax.naming.Context arg2, global::java.util.Hashtable arg3);
  }
}
