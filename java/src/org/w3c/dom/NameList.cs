using System;
using Caffeine.Jni;

namespace org.w3c.dom {
  /// <summary>
  /// Java interface org.w3c.dom.NameList; NameListJNIImpl wraps objects that implement it.
  /// </summary>
  public interface NameList {
    int getLength();
    java.lang.String getName(int arg0);
    bool contains(java.lang.String arg0);
    java.lang.String getNamespaceURI(int arg0);
    bool containsNS(java.lang.String arg0,java.lang.String arg1);
  }
}
