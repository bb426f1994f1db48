using Caffeine.Jni;
using java.lang;

namespace org.xml.sax {
  /// <summary>
  /// Java interface org.xml.sax.AttributeList; AttributeListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface AttributeList {
    int getLength();
    String getName(int arg0);
    String getValue(int arg0);
    String getValue(String arg0);
    String getType(String arg0);
    String getType(int arg0);
  }
}
