/*
 * Wraps the Java HandlerBase class, which implements four SAX callback interfaces: entity
 * resolution, DTD events, document events and error reporting. The static constructor looks up the
 * no-argument constructor and fourteen methods by descriptor. Each virtual C# method forwards its
 * arguments, in order, to the matching Java method on this object. Only resolveEntity returns a
 * value, which it rewraps as an InputSource.
 */
using System;
using System.Runtime.CompilerServices;
using Caffeine.Jni;
#region Imports
using jmethodID = System.IntPtr;
using AttributeList = org.xml.sax.AttributeList;
using DTDHandler = org.xml.sax.DTDHandler;
using DocumentHandler = org.xml.sax.DocumentHandler;
using EntityResolver = org.xml.sax.EntityResolver;
using ErrorHandler = org.xml.sax.ErrorHandler;
using HandlerBase = org.xml.sax.HandlerBase;
using InputSource = org.xml.sax.InputSource;
using Locator = org.xml.sax.Locator;
using SAXParseException = org.xml.sax.SAXParseException;
using String = java.lang.String;
#endregion
namespace org.xml.sax
{
  /// <summary>
  /// By implementing all four interfaces, one instance can be registered as each kind of handler a
  /// parser accepts.
  /// </summary>
  public class HandlerBase : java.lang.Object, EntityResolver, DTDHandler, DocumentHandler, ErrorHandler
  {
    private static readonly JClass clazz;
    private static readonly JConstructor ctor0;
    private static readonly JMethod error_mid0;
    private static readonly JMethod warning_mid1;
    private static readonly JMethod endElement_mid2;
    private static readonly JMethod startElement_mid3;
    private static readonly JMethod characters_mid4;
    private static readonly JMethod startDocument_mid5;
    private static readonly JMethod endDocument_mid6;
    private static readonly JMethod fatalError_mid7;
    private static readonly JMethod ignorableWhitespace_mid8;
    private static readonly JMethod notationDecl_mid9;
    private static readonly JMethod processingInstruction_mid10;
    private static readonly JMethod resolveEntity_mid11;
    private static readonly JMethod setDocumentLocator_mid12;
    private static readonly JMethod unparsedEntityDecl_mid13;

    /// <summary>
    /// All fourteen method handles are resolved up front, so a descriptor that does not match the
    /// Java class fails when the type is first initialized, not when that method is first called.
    /// </summary>
    static HandlerBase()
    {
      clazz = JClass.ForName("org/xml/sax/HandlerBase");
      ctor0 = clazz.GetConstructor("()V");
      error_mid0 = clazz.GetMethod("error", "(Lorg/xml/sax/SAXParseException;)V");
      warning_mid1 = clazz.GetMethod("warning", "(Lorg/xml/sax/SAXParseException;)V");
      endElement_mid2 = clazz.GetMethod("endElement", "(Ljava/lang/String;)V");
      startElement_mid3 = clazz.GetMethod("startElement", "(Ljava/lang/String;Lorg/xml/sax/AttributeList;)V");
      // The characters and ignorableWhitespace descriptors "([CII)V" take a char buffer plus a
      // start offset and a length, so callers pass a window into the buffer rather than a whole
      // array.
      characters_mid4 = clazz.GetMethod("characters", "([CII)V");
      startDocument_mid5 = clazz.GetMethod("startDocument", "()V");
      endDocument_mid6 = clazz.GetMethod("endDocument", "()V");
      fatalError_mid7 = clazz.GetMethod("fatalError", "(Lorg/xml/sax/SAXParseException;)V");
      ignorableWhitespace_mid8 = clazz.GetMethod("ignorableWhitespace", "([CII)V");
      notationDecl_mid9 = clazz.GetMethod("notationDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
      processingInstruction_mid10 = clazz.GetMethod("processingInstruction", "(Ljava/lang/String;Ljava/lang/String;)V");
      // This is the only descriptor here with a non-void return type. It takes two Strings and
      // returns an InputSource reference.
      resolveEntity_mid11 = clazz.GetMethod("resolveEntity", "(Ljava/lang/String;Ljava/lang/String;)Lorg/xml/sax/InputSource;");
      setDocumentLocator_mid12 = clazz.GetMethod("setDocumentLocator", "(Lorg/xml/sax/Locator;)V");
      unparsedEntityDecl_mid13 = clazz.GetMethod("unparsedEntityDecl", "(Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;Ljava/lang/String;)V");
    }

    public HandlerBase() : base(ctor0, Array.Empty<object>())
    {
    }

    protected HandlerBase(JConstructor ctr, params object[] args) : base(ctr, args)
    {
    }

    /// <summary>
    /// Wraps an existing Java handler object, for example one handed back by other Java calls.
    /// </summary>
    public HandlerBase(JObject other) : base(other)
    {
    }

    public static JClass JClass
    {
      get { return clazz; }
    }

    /// <summary>
    /// These methods are virtual. A C# subclass override replaces the forwarding for C# callers,
    /// and the Java method is reached only if the override calls base.
    /// </summary>
    public virtual void error(SAXParseException arg0)
    {
      error_mid0.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void warning(SAXParseException arg0)
    {
      warning_mid1.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void endElement(global::java.lang.String arg0)
    {
      endElement_mid2.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void startElement(global::java.lang.String arg0, AttributeList arg1)
    {
      startElement_mid3.CallVoid((JObject)this, new object[] { arg0, arg1 });
    }

    public virtual void characters(char[] arg0, int arg1, int arg2)
    {
      // The three arguments are boxed into an object array in the same order as the descriptor:
      // buffer, then start, then length.
      characters_mid4.CallVoid((JObject)this, new object[] { arg0, arg1, arg2 });
    }

    public virtual void startDocument()
    {
      startDocument_mid5.CallVoid((JObject)this, new object[0]);
    }

    public virtual void endDocument()
    {
      endDocument_mid6.CallVoid((JObject)this, new object[0]);
    }

    public virtual void fatalError(SAXParseException arg0)
    {
      fatalError_mid7.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void ignorableWhitespace(char[] arg0, int arg1, int arg2)
    {
      ignorableWhitespace_mid8.CallVoid((JObject)this, new object[] { arg0, arg1, arg2 });
    }

    public virtual void notationDecl(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2)
    {
      notationDecl_mid9.CallVoid((JObject)this, new object[] { arg0, arg1, arg2 });
    }

    public virtual void processingInstruction(global::java.lang.String arg0, global::java.lang.String arg1)
    {
      processingInstruction_mid10.CallVoid((JObject)this, new object[] { arg0, arg1 });
    }

    public virtual InputSource resolveEntity(global::java.lang.String arg0, global::java.lang.String arg1)
    {
      // The Java result is wrapped in a new InputSource, so the caller receives a C# wrapper
      // rather than the raw reference.
      return new InputSource(resolveEntity_mid11.CallObject((JObject)this, new object[] { arg0, arg1 }));
    }

    public virtual void setDocumentLocator(Locator arg0)
    {
      setDocumentLocator_mid12.CallVoid((JObject)this, new object[] { arg0 });
    }

    public virtual void unparsedEntityDecl(global::java.lang.String arg0, global::java.lang.String arg1, global::java.lang.String arg2, global::java.lang.String arg3)
    {
      // The four Strings are passed by position, so their order must stay aligned with the
      // four-String descriptor.
      unparsedEntityDecl_mid13.CallVoid((JObject)this, new object[] { arg0, arg1, arg2, arg3 });
    }
  }
}
