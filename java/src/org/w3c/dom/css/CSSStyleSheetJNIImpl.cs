/*
 * Gives C# access to a Java CSS style sheet through the CSSStyleSheet and StyleSheet interfaces,
 * forwarding each call to the wrapped Java object. Handles for the members of both interfaces are
 * resolved once against the Java CSSStyleSheet interface in the static constructor and shared by
 * all instances. Object results come back in new wrapper objects, and primitives are returned
 * unchanged.
 */
using System;
using Caffeine.Jni;
using java.lang;
using org.w3c.dom;
using org.w3c.dom.css;
using org.w3c.dom.stylesheets;
namespace org.w3c.dom.css {
public sealed class CSSStyleSheetJNIImpl : java.lang.Object, CSSStyleSheet, StyleSheet {
  static JClass clazz;
  static JMethod deleteRule_mid0;
  static JMethod getCssRules_mid1;
  static JMethod getOwnerRule_mid2;
  static JMethod insertRule_mid3;
  static JMethod getType_mid4;
  static JMethod getTitle_mid5;
  static JMethod getOwnerNode_mid6;
  static JMethod getMedia_mid7;
  static JMethod getParentStyleSheet_mid8;
  static JMethod getDisabled_mid9;
  static JMethod getHref_mid10;
  static JMethod setDisabled_mid11;
  static CSSStyleSheetJNIImpl() {
    clazz = JClass.ForName("org/w3c/dom/css/CSSStyleSheet");
    // (I)V takes a Java int and returns nothing, so deleteRule passes its index straight through.
    deleteRule_mid0 = clazz.GetMethod("deleteRule", "(I)V");
    getCssRules_mid1 = clazz.GetMethod("getCssRules", "()Lorg/w3c/dom/css/CSSRuleList;");
    getOwnerRule_mid2 = clazz.GetMethod("getOwnerRule", "()Lorg/w3c/dom/css/CSSRule;");
    // Takes the rule text and an int index and returns an int, which is read with CallInt.
    insertRule_mid3 = clazz.GetMethod("insertRule", "(Ljava/lang/String;I)I");
    getType_mid4 = clazz.GetMethod("getType", "()Ljava/lang/String;");
    getTitle_mid5 = clazz.GetMethod("getTitle", "()Ljava/lang/String;");
    getOwnerNode_mid6 = clazz.GetMethod("getOwnerNode", "()Lorg/w3c/dom/Node;");
    getMedia_mid7 = clazz.GetMethod("getMedia", "()Lorg/w3c/dom/stylesheets/MediaList;");
    // The declared return is the StyleSheet interface, so the parent is wrapped as
    // StyleSheetJNIImpl rather than as a CSS style sheet wrapper.
    getParentStyleSheet_mid8 = clazz.GetMethod("getParentStyleSheet", "()Lorg/w3c/dom/stylesheets/StyleSheet;");
    getDisabled_mid9 = clazz.GetMethod("getDisabled", "()Z");
    getHref_mid10 = clazz.GetMethod("getHref", "()Ljava/lang/String;");
    setDisabled_mid11 = clazz.GetMethod("setDisabled", "(Z)V");
  }

  public CSSStyleSheetJNIImpl(JObject other) : base(other) {
  }

  public static new JClass JClass {
    get {
      return clazz;
    }
  }

  public void deleteRule(int arg0) {
    deleteRule_mid0.CallVoid(this,arg0);
  }

  public CSSRuleList getCssRules() {
    CSSRuleListJNIImpl __result = new CSSRuleListJNIImpl(getCssRules_mid1.CallObject(this));
    return __result;
  }

  public CSSRule getOwnerRule() {
    CSSRuleJNIImpl __result = new CSSRuleJNIImpl(getOwnerRule_mid2.CallObject(this));
    return __result;
  }

  public int insertRule(java.lang.String arg0,int arg1) {
    // Rule text is cast to JObject and the index is passed as a primitive; the int from Java, the
    // new rule's index, is returned unchanged.
    int __result = insertRule_mid3.CallInt(this,(JObject)arg0,arg1);
    return __result;
  }

  public java.lang.String getType() {
    java.lang.String __result = new java.lang.String(getType_mid4.CallObject(this));
    return __result;
  }

  public java.lang.String getTitle() {
    java.lang.String __result = new java.lang.String(getTitle_mid5.CallObject(this));
    return __result;
  }

  public Node getOwnerNode() {
    // The owner node is wrapped as a generic NodeJNIImpl.
    NodeJNIImpl __result = new NodeJNIImpl(getOwnerNode_mid6.CallObject(this));
    return __result;
  }

  public MediaList getMedia() {
    MediaListJNIImpl __result = new MediaListJNIImpl(getMedia_mid7.CallObject(this));
    return __result;
  }

  public StyleSheet getParentStyleSheet() {
    StyleSheetJNIImpl __result = new StyleSheetJNIImpl(getParentStyleSheet_mid8.CallObject(this));
    return __result;
  }

  public bool getDisabled() {
    bool __result = getDisabled_mid9.CallBoolean(this);
    return __result;
  }

  public java.lang.String getHref() {
    java.lang.String __result = new java.lang.String(getHref_mid10.CallObject(this));
    return __result;
  }

  public void setDisabled(bool arg0) {
    // The flag is passed as a JNI boolean with no conversion.
    setDisabled_mid11.CallVoid(this,arg0);
  }
}
}
