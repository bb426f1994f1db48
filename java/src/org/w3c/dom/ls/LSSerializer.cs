/*
 * Declares eight members whose parameters and results use Java-side types, such as
 * org.w3c.dom.Node and java.lang.String, instead of .NET types.
 */
using System;
using Caffeine.Jni;

namespace org.w3c.dom.ls {
  /// <summary>
  /// Java interface org.w3c.dom.ls.LSSerializer; LSSerializerJNIImpl wraps objects that implement it.
  /// </summary>
  public interface LSSerializer {
    bool write(org.w3c.dom.Node arg0,LSOutput arg1);
    LSSerializerFilter getFilter();
    /// <summary>
    /// The interface holds no fields, so an implementer decides where the filter given here is
    /// stored for getFilter to return.
    /// </summary>
    void setFilter(LSSerializerFilter arg0);
    org.w3c.dom.DOMConfiguration getDomConfig();
    java.lang.String writeToString(org.w3c.dom.Node arg0);
    java.lang.String getNewLine();
    void setNewLine(java.lang.String arg0);
    bool writeToURI(org.w3c.dom.Node arg0,java.lang.String arg1);
  }
}
