/*
 * Wraps a Java LSParser reference behind the managed LSParser interface. The class can only adopt
 * an existing reference, and the static constructor resolves nine interface methods once. Calls
 * forward with this as the receiver, and object results are wrapped in the matching JNI
 * implementation classes, such as DocumentJNIImpl for parse and parseURI or LSParserFilterJNIImpl
 * for getFilter.
 */
using System;

using org.w3c.dom;

using java.lang;

using Caffeine.Jni;

namespace org.w3c.dom.ls {
  public sealed class LSParserJNIImpl : java.lang.Object, LSParser {
    static LSParserJNIImpl() {
      clazz = JClass.ForName("org/w3c/dom/ls/LSParser");

      parse_mid0 = clazz.GetMethod("parse", "(Lorg/w3c/dom/ls/LSInput;)Lorg/w3c/dom/Document;");
      abort_mid1 = clazz.GetMethod("abort", "()V");
      getFilter_mid2 = clazz.GetMethod("getFilter", "()Lorg/w3c/dom/ls/LSParserFilter;");
      setFilter_mid3 = clazz.GetMethod("setFilter", "(Lorg/w3c/dom/ls/LSParserFilter;)V");
      getDomConfig_mid4 = clazz.GetMethod("getDomConfig", "()Lorg/w3c/dom/DOMConfiguration;");
      getAsync_mid5 = clazz.GetMethod("getAsync", "()Z");
      getBusy_mid6 = clazz.GetMethod("getBusy", "()Z");
      parseURI_mid7 = clazz.GetMethod("parseURI", "(Ljava/lang/String;)Lorg/w3c/dom/Document;");
      parseWithContext_mid8 = clazz.GetMethod("parseWithContext", "(Lorg/w3c/dom/ls/LSInput;Lorg/w3c/dom/Node;S)Lorg/w3c/dom/Node;");
    }

    public LSParserJNIImpl(JObject other) : base(other) {
    }

    public static JClass JClass => clazz;

    /// <summary>
    /// The returned reference is wrapped as a DocumentJNIImpl, so callers get the managed Document
    /// interface rather than the raw handle.
    /// </summary>
    public Document parse(LSInput arg0) {
      return new DocumentJNIImpl(parse_mid0.CallObject(this, arg0));
    }

    public void abort() {
      abort_mid1.CallVoid(this);
    }

    public LSParserFilter getFilter() {
      return new LSParserFilterJNIImpl(getFilter_mid2.CallObject(this));
    }

    public void setFilter(LSParserFilter arg0) {
      // The managed filter is passed straight through as the argument; getFilter later returns a
      // fresh LSParserFilterJNIImpl wrapper, not the object handed in here.
      setFilter_mid3.CallVoid(this, arg0);
    }

    public DOMConfiguration getDomConfig() {
      return new DOMConfigurationJNIImpl(getDomConfig_mid4.CallObject(this));
    }

    public bool getAsync() {
      return getAsync_mid5.CallBoolean(this);
    }

    public bool getBusy() {
      return getBusy_mid6.CallBoolean(this);
    }

    public Document parseURI(java.lang.String arg0) {
      return new DocumentJNIImpl(parseURI_mid7.CallObject(this, arg0));
    }

    /// <summary>
    /// The descriptor maps arg2 to a Java short, which takes one of the ACTION constants declared
    /// below.
    /// </summary>
    public Node parseWithContext(LSInput arg0, Node arg1, short arg2) {
      return new NodeJNIImpl(parseWithContext_mid8.CallObject(this, arg0, arg1, arg2));
    }

    private static readonly JClass clazz;

    /// <summary>
    /// Action codes 1 to 5 for parseWithContext, matching the DOM Load and Save values.
    /// </summary>
    public static readonly short ACTION_APPEND_AS_CHILDREN = 1;
    public static readonly short ACTION_REPLACE_CHILDREN = 2;
    public static readonly short ACTION_INSERT_BEFORE = 3;
    public static readonly short ACTION_INSERT_AFTER = 4;
    public static readonly short ACTION_REPLACE = 5;

    private static readonly JMethod parse_mid0;
    private static readonly JMethod abort_mid1;
    private static readonly JMethod getFilter_mid2;
    private static readonly JMethod setFilter_mid3;
    private static readonly JMethod getDomConfig_mid4;
    private static readonly JMethod getAsync_mid5;
    private static readonly JMethod getBusy_mid6;
    private static readonly JMethod parseURI_mid7;
    private static readonly JMethod parseWithContext_mid8;
  }
}
