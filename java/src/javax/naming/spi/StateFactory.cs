namespace javax.naming.spi {
  /// <summary>
  /// Java interface javax.naming.spi.StateFactory; StateFactoryJNIImpl wraps objects that implement it.
  /// </summary>
  public interface StateFactory {
    global::java.lang.Object getStateToBind(global::java.lang.Object arg0, Name arg1, Context arg2, global::java.util.Hashtable arg3);
  }
}
