/*
 * Wraps the Java EventReaderDelegate, a reader that forwards event reading to a parent
 * XMLEventReader, so C# code can create one, read events and change its parent through JNI.
 * Handles for both constructors and all eleven methods are resolved once in the static
 * constructor. The class is not sealed and its methods are virtual, and the protected constructor
 * lets subclasses choose a resolved Java constructor. Event-returning methods wrap their results
 * in XMLEventJNIImpl, so callers narrow them with the event's as methods.
 */
using Caffeine.Jni;

namespace javax.xml.stream.util {
  public class EventReaderDelegate
    : java.lang.Object, javax.xml.stream.XMLEventReader
  {
    static JClass clazz;
    static JConstructor ctor0, ctor1;
    static JMethod remove_mid0, getProperty_mid1, hasNext_mid2, next_mid3, getParent_mid4, close_mid5, peek_mid6, setParent_mid7, getElementText_mid8, nextTag_mid9, nextEvent_mid10;
    static EventReaderDelegate() {
      clazz = JClass.ForName("javax/xml/stream/util/EventReaderDelegate");
      ctor0 = clazz.GetConstructor("()V");
      ctor1 = clazz.GetConstructor("(Ljavax/xml/stream/XMLEventReader;)V");
      remove_mid0 = clazz.GetMethod("remove", "()V");
      getProperty_mid1 = clazz.GetMethod("getProperty", "(Ljava/lang/String;)Ljava/lang/Object;");
      hasNext_mid2 = clazz.GetMethod("hasNext", "()Z");
      next_mid3 = clazz.GetMethod("next", "()Ljava/lang/Object;");
      getParent_mid4 = clazz.GetMethod("getParent", "()Ljavax/xml/stream/XMLEventReader;");
      close_mid5 = clazz.GetMethod("close", "()V");
      peek_mid6 = clazz.GetMethod("peek", "()Ljavax/xml/stream/events/XMLEvent;");
      setParent_mid7 = clazz.GetMethod("setParent", "(Ljavax/xml/stream/XMLEventReader;)V");
      getElementText_mid8 = clazz.GetMethod("getElementText", "()Ljava/lang/String;");
      nextTag_mid9 = clazz.GetMethod("nextTag", "()Ljavax/xml/stream/events/XMLEvent;");
      nextEvent_mid10 = clazz.GetMethod("nextEvent", "()Ljavax/xml/stream/events/XMLEvent;");
    }
    public static new JClass JClass { get { return clazz; } }
    /// <summary>
    /// Creates the Java delegate through its no-argument constructor, leaving the parent to be
    /// supplied with setParent.
    /// </summary>
    public EventReaderDelegate() : base(ctor0) {}
    protected EventReaderDelegate(JConstructor ctr, params object[] args) : base(ctr, args) {}
    public EventReaderDelegate(JObject other) : base(other) {}
    public EventReaderDelegate(javax.xml.stream.XMLEventReader arg0) : base(ctor1, arg0) {}
    public virtual void remove() {
      remove_mid0.CallVoid(this);
    }

    public virtual java.lang.Object getProperty(java.lang.String arg0) {
      java.lang.Object __ret = new java.lang.Object(getProperty_mid1.CallObject(this, arg0));
      return __ret;
    }

    public virtual bool hasNext() {
      bool __ret = hasNext_mid2.CallBoolean(this);
      return __ret;
    }

    public virtual java.lang.Object next() {
      // Returns a plain java.lang.Object wrapper, not an XMLEvent wrapper; use nextEvent when an
      // event wrapper is needed.
      java.lang.Object __ret = new java.lang.Object(next_mid3.CallObject(this));
      return __ret;
    }

    public virtual javax.xml.stream.XMLEventReader getParent() {
      // This is always a new XMLEventReaderJNIImpl, so after setParent(r) it returns a different
      // C# object from r, even when it wraps the same Java reader.
      XMLEventReaderJNIImpl __ret = new XMLEventReaderJNIImpl(getParent_mid4.CallObject(this));
      return __ret;
    }

    public virtual void close() {
      close_mid5.CallVoid(this);
    }

    public virtual javax.xml.stream.events.XMLEvent peek() {
      // Peek does not advance the reader, so a following nextEvent returns the same Java event,
      // but in a new wrapper.
      javax.xml.stream.events.XMLEventJNIImpl __ret = new javax.xml.stream.events.XMLEventJNIImpl(peek_mid6.CallObject(this));
      return __ret;
    }

    public virtual void setParent(javax.xml.stream.XMLEventReader arg0) {
      setParent_mid7.CallVoid(this, arg0);
    }

    public virtual java.lang.String getElementText() {
      java.lang.String __ret = new java.lang.String(getElementText_mid8.CallObject(this));
      return __ret;
    }

    public virtual javax.xml.stream.events.XMLEvent nextTag() {
      javax.xml.stream.events.XMLEventJNIImpl __ret = new javax.xml.stream.events.XMLEventJNIImpl(nextTag_mid9.CallObject(this));
      return __ret;
    }

    public virtual javax.xml.stream.events.XMLEvent nextEvent() {
      javax.xml.stream.events.XMLEventJNIImpl __ret = new javax.xml.stream.events.XMLEventJNIImpl(nextEvent_mid10.CallObject(this));
      return __ret;
    }
  }
}
