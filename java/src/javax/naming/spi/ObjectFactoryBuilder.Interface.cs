using System;

namespace javax.naming.spi {
  /// <summary>
  /// Java interface javax.naming.spi.ObjectFactoryBuilder; ObjectFactoryBuilderJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ObjectFactoryBuilder {
    global::javax.naming.spi.ObjectFactory createObjectFactory(global::java.lang.Object @arg0, global::java.util.Hashtable @arg1);
  }
}
