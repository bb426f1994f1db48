using Caffeine.Jni;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.ParameterizedType; ParameterizedTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface ParameterizedType : global::java.lang.reflect.Type {
    Type[] getActualTypeArguments();
    Type getOwnerType();
    Type getRawType();
  }
}
