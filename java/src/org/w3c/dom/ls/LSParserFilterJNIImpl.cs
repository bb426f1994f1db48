/*
 * Wraps a Java LSParserFilter reference so it can be used through the managed LSParserFilter
 * interface. The class has only an adopting constructor, and the static constructor resolves the
 * interface and its three methods.
 */
using System;

using org.w3c.dom;

using java.lang;

using Caffeine.Jni;

namespace org.w3c.dom.ls {
  public sealed class LSParserFilterJNIImpl : java.lang.Object, LSParserFilter {
    static LSParserFilterJNIImpl() {
      clazz = JClass.ForName("org/w3c/dom/ls/LSParserFilter");

      startElement_mid0 = clazz.GetMethod("startElement", "(Lorg/w3c/dom/Element;)S");
      getWhatToShow_mid1 = clazz.GetMethod("getWhatToShow", "()I");
      acceptNode_mid2 = clazz.GetMethod("acceptNode", "(Lorg/w3c/dom/Node;)S");
    }

    public LSParserFilterJNIImpl(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    /// <summary>
    /// startElement and acceptNode return one of the short codes declared below, read through the S
    /// return type in their descriptors.
    /// </summary>
    public short startElement(Element arg0) {
      return startElement_mid0.CallShort(this, arg0);
    }

    public int getWhatToShow() {
      return getWhatToShow_mid1.CallInt(this);
    }

    public short acceptNode(Node arg0) {
      return acceptNode_mid2.CallShort(this, arg0);
    }

    private static readonly JClass clazz;

    /// <summary>
    /// These values follow the DOM Level 3 Load and Save filter codes, 1 through 4.
    /// </summary>
    public static readonly short FILTER_ACCEPT = 1;
    public static readonly short FILTER_REJECT = 2;
    public static readonly short FILTER_SKIP = 3;
    public static readonly short FILTER_INTERRUPT = 4;

    private static readonly JMethod startElement_mid0;
    private static readonly JMethod getWhatToShow_mid1;
    private static readonly JMethod acceptNode_mid2;
  }
}
