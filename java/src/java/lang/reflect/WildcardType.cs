using async = System.Threading.Tasks;

namespace java.lang.reflect {
  /// <summary>
  /// Java interface java.lang.reflect.WildcardType; WildcardTypeJNIImpl wraps objects that implement it.
  /// </summary>
  public interface WildcardType : global::java.lang.reflect.Type {
    global::java.lang.reflect.Type[] getLowerBounds();
    global::java.lang.reflect.Type[] getUpperBounds();
  }
}
